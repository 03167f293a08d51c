''' <summary>
''' Turns short market codes into calendar values: one year digit into the full year near the
''' present, a futures month letter into a month number, and a two-digit month string into an
''' English abbreviation. The three functions share no state and can be called in any order.
''' </summary>
Module modUtils

    ' The input should be only last digit of the year
    Public Function getYearFromCode(ByRef inputYearLastDigit As String) As Integer
        Dim searchYearLastDigit As Integer
        Dim searchYear As Long

        Try
            searchYearLastDigit = Integer.Parse(inputYearLastDigit)
            ' Keeps the current decade and swaps in the digit; the checks below then move it by
            ' ten so the result lies within five years of now. If the current year ends in 7,
            ' digit 3 stays in this decade (4 back), while digit 1 would be 6 back and so becomes
            ' the year ending in 1 of the next decade.
            searchYear = Year(Date.Now) - Year(Date.Now) Mod 10 + searchYearLastDigit
            If Math.Abs(Year(Date.Now) - searchYear) < 5 Then
                Return CInt(searchYear)
            ElseIf searchYear > Year(Date.Now) Then
                Return CInt(searchYear - 10)
            Else
                Return CInt(searchYear + 10)
            End If
        Catch ex As FormatException
            ' Only non-numeric text maps to 0; a Nothing argument raises ArgumentNullException to
            ' the caller.
            Return 0
        End Try
    End Function

    Public Function getFuturesContractMonthNumber(ByVal month As String) As Integer
        ' Uses the standard futures month letters, matched case-sensitively; any other value,
        ' lower-case letters included, gives 0.
        Select Case month
            Case "F"
                getFuturesContractMonthNumber = 1
            Case "G"
                getFuturesContractMonthNumber = 2
            Case "H"
                getFuturesContractMonthNumber = 3
            Case "J"
                getFuturesContractMonthNumber = 4
            Case "K"
                getFuturesContractMonthNumber = 5
            Case "M"
                getFuturesContractMonthNumber = 6
            Case "N"
                getFuturesContractMonthNumber = 7
            Case "Q"
                getFuturesContractMonthNumber = 8
            Case "U"
                getFuturesContractMonthNumber = 9
            Case "V"
                getFuturesContractMonthNumber = 10
            Case "X"
                getFuturesContractMonthNumber = 11
            Case "Z"
                getFuturesContractMonthNumber = 12
            Case Else
                getFuturesContractMonthNumber = 0
        End Select
    End Function

    Public Function getMonthNameByStrNumber(ByVal str As String) As String
        ' Only the zero-padded forms match, so "1" or "13" leave the result as Nothing.
        Select Case str
            Case "01"
                getMonthNameByStrNumber = "Jan"
            Case "02"
                getMonthNameByStrNumber = "Feb"
            Case "03"
                getMonthNameByStrNumber = "Mar"
            Case "04"
                getMonthNameByStrNumber = "Apr"
            Case "05"
                getMonthNameByStrNumber = "May"
            Case "06"
                getMonthNameByStrNumber = "Jun"
            Case "07"
                getMonthNameByStrNumber = "Jul"
            Case "08"
                getMonthNameByStrNumber = "Aug"
            Case "09"
                getMonthNameByStrNumber = "Sep"
            Case "10"
                getMonthNameByStrNumber = "Oct"
            Case "11"
                getMonthNameByStrNumber = "Nov"
            Case "12"
                getMonthNameByStrNumber = "Dec"
        End Select
    End Function

End Module
