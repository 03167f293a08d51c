' Holds plain record classes and two collection wrappers for futures contract lookups.
' clsFFuturesInfo keeps prefix entries with English, traditional and simplified Chinese names and
' resolves names for a contract by prefix match. clsFFuturesDefaultContract parses bracketed
' market strings into market/contract pairs and converts contracts between the raw code and the
' bracketed form. Both wrappers store items in a VB Collection, so indexing through Item is
' 1-based.
Imports PMPmanager

Public Class cMetaRecord
    Public symbol As String = ""
    Public lprice As Integer = 0
    Public ldqty As Integer = 0
    Public ldate As DateTime
    Public lFid As Integer
    Public lType As String = " "
    Public lTran As Integer = 0
    ''' <summary>
    ''' Starts at -1 while lTran starts at 0, so the two differ before any value is assigned.
    ''' </summary>
    Public llTran As Integer = -1
    Public MetaOn As Boolean
    Public ReadyForMetastock As Boolean
End Class

Public Class cMatch
    Public ID As String
    Public Content As String
End Class

Public Class clsParameter
    Public TradeST As New cTradingStatus
    Public buy As Integer
    Public hwin As Long
    Public qty As Integer
End Class

Public Class clsFFuturesInfo
    Dim list As New Collection
    Public Sub New()
    End Sub
    ''' <summary>
    ''' Does nothing for a null array or an array whose UBound is 0, leaving the list empty.
    ''' </summary>
    Public Sub New(ByVal data() As String)
        If IsNothing(data) Then
            Exit Sub
        End If
        If UBound(data) = 0 Then
            Exit Sub
        End If

        ' Reads the array in groups of four: prefix, traditional Chinese name, English name, link
        ' ID. The length must be a multiple of four, or data(i + 3) runs past the end. The
        ' simplified name is derived with StrConv using locale 2052.
        For i As Integer = 0 To UBound(data) Step 4
            list.Add(New clsSimpleFFuturesInfo(data(i), data(i + 2), data(i + 1), StrConv(data(i + 1), VbStrConv.SimplifiedChinese, 2052), data(i + 3)))
        Next
    End Sub
    Public Function Add(ByVal prefix As String, ByVal nameCht As String, ByVal nameEng As String, ByVal linkID As String) As Boolean
        ' Builds the simplified Chinese name from nameCht, just as the array constructor does.
        list.Add(New clsSimpleFFuturesInfo(prefix, nameEng, nameCht, StrConv(nameCht, VbStrConv.SimplifiedChinese, 2052), linkID))
    End Function
    Public Function Clear() As Boolean
        list = New Collection
    End Function
    Public Function FuturesCodes() As System.Collections.Specialized.StringCollection
        Dim sc As New System.Collections.Specialized.StringCollection
        For i As Integer = 1 To list.Count
            Dim fi As clsSimpleFFuturesInfo = list.Item(i)
            sc.Add(fi.prefix)
        Next
        Return sc
    End Function
    ''' <summary>
    ''' Takes the first entry in insertion order whose prefix begins the contract, so an earlier
    ''' short prefix hides a later longer one. Returns English, traditional and simplified names in
    ''' that order, or an empty collection when no prefix matches.
    ''' </summary>
    Public Function GetNameByCodes(ByVal contract As String) As System.Collections.Specialized.StringCollection
        Dim sc As New System.Collections.Specialized.StringCollection

        For i As Integer = 1 To list.Count
            Dim fi As clsSimpleFFuturesInfo = list.Item(i)
            If contract.StartsWith(fi.prefix) Then
                sc.Add(fi.nameEng)
                sc.Add(fi.nameCht)
                sc.Add(fi.nameChs)
                Exit For
            End If
        Next

        Return sc
    End Function
    Public ReadOnly Property Count As Integer
        Get
            Return list.Count
        End Get
    End Property
    ''' <summary>
    ''' Collection indexing starts at 1, not 0.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal i As Integer) As clsSimpleFFuturesInfo
        Get
            Return list(i)
        End Get
    End Property

End Class


Public Class clsSimpleFFuturesInfo
    Public prefix As String = ""
    Public nameEng As String = ""
    Public nameCht As String = ""
    Public nameChs As String = ""
    Public linkID As String = ""
    Public Sub New()
    End Sub
    Public Sub New(ByVal prefix As String, ByVal nameEng As String, ByVal nameCht As String, ByVal nameChs As String, ByVal linkID As String)
        Me.prefix = prefix
        Me.nameEng = nameEng
        Me.nameCht = nameCht
        Me.nameChs = nameChs
        Me.linkID = linkID
    End Sub
End Class


Public Class clsFFuturesDefaultContract
    Dim list As New Collection

    Public Sub New()
    End Sub


    ''' <summary>
    ''' Each element has the form "[market]contract" plus one trailing character. "[ABC]XYZ1R" drops
    ''' the "[", splits at "]" into "ABC" and "XYZ1R", then cuts the last character, giving market
    ''' "ABC" and contract "XYZ1". A null array or one whose UBound is 0 leaves the list empty.
    ''' </summary>
    Public Sub New(ByVal data() As String)
        If IsNothing(data) Then
            Exit Sub
        End If
        If UBound(data) = 0 Then
            Exit Sub
        End If

        For i As Integer = 0 To UBound(data)
            Dim s As String = data(i)
            s = s.Substring(1)
            ' Swapping "]" for Chr(4) lets Split work on a single character. A contract that
            ' itself contains "]" would split into more than two parts.
            s = s.Replace("]", Chr(4))
            Dim ars() As String = s.Split(Chr(4))
            list.Add(New clsSimpleFFuturesDefaultContract(ars(0), ars(1).Substring(0, ars(1).Length - 1)))
        Next
    End Sub

    Public Function Add(ByVal data As String) As Boolean
        Dim ars() As String
        Dim s As String = data
        s = s.Substring(1)
        s = s.Replace("]", Chr(4))
        ars = s.Split(Chr(4))
        list.Add(New clsSimpleFFuturesDefaultContract(ars(0), ars(1).Substring(0, ars(1).Length - 1)))
    End Function

    Public Function Clear() As Boolean
        list = New Collection
    End Function

    ''' <summary>
    ''' Matches the whole string exactly and returns the first match's market. Returns "" when
    ''' nothing matches.
    ''' </summary>
    Public Function GetMarketByCodes(ByVal contract As String) As String
        For i As Integer = 1 To list.Count
            Dim df As clsSimpleFFuturesDefaultContract = list.Item(i)
            If df.contract = contract Then
                Return df.market
            End If
        Next
        Return ""
    End Function

    ''' <summary>
    ''' Reverses the parsing done in the constructor. With market "ABC" stored for "XYZ1", the input
    ''' "XYZ1" becomes "[ABC]XYZ1R". Input that already starts with "[", or that has no known
    ''' market, comes back unchanged.
    ''' </summary>
    Public Function RawToCyrirelForm(ByVal contract As String) As String
        If contract.StartsWith("[") Then
            Return contract
        End If
        Dim market As String = GetMarketByCodes(contract)
        If market = "" Then
            Return contract
        End If
        Dim result As String = ""
        result = "[" & market & "]" & contract & "R"
        Return result
    End Function

    ''' <summary>
    ''' Keeps the text between "]" and the final character. For "[ABC]XYZ1R", p is 4 and the length
    ''' is 10, so Substring(5, 4) gives "XYZ1". Strings of three characters or fewer are returned as
    ''' they are.
    ''' </summary>
    Public Function CyrirelFormToRaw(ByVal contract As String) As String
        If contract.IndexOf("]") = -1 Then
            Return contract
        End If

        If contract.Length > 3 Then
            Dim p As Integer = contract.IndexOf("]")
            Return contract.Substring(p + 1, contract.Length - p - 2)
        End If

        Return contract

    End Function

    ''' <summary>
    ''' Lists the stored contract codes in insertion order, not the market names.
    ''' </summary>
    Public Function FuturesCodes() As System.Collections.Specialized.StringCollection
        Dim sc As New System.Collections.Specialized.StringCollection
        For i As Integer = 1 To list.Count
            Dim fi As clsSimpleFFuturesDefaultContract = list.Item(i)
            sc.Add(fi.contract)
        Next
        Return sc
    End Function


    Public ReadOnly Property Count As Integer
        Get
            Return list.Count
        End Get
    End Property
    Default Public ReadOnly Property Item(ByVal i As Integer) As clsSimpleFFuturesDefaultContract
        Get
            Return list(i)
        End Get
    End Property
End Class

Public Class clsSimpleFFuturesDefaultContract
    Public market As String = ""
    Public contract As String = ""
    Public Sub New()
    End Sub
    Public Sub New(ByVal market As String, ByVal contract As String)
        Me.market = market
        Me.contract = contract
    End Sub

End Class

Public Class clsAOBuffer
    Public key As String = ""
    Public price As Integer = 0
    Public qty As Integer = 0
    Public IDate As DateTime
    Public ImportT As DateTime
End Class

Friend Class cLastData
    Public Symbol As String
    Public LastDataTime As DateTime
    Public LoadHisDone As Boolean
End Class

Public Class cFeed
    Public STypeNo As String
    Public SymType As String
    Public SSFeeder As String
    Public Symbol As String
    Public Name As String
End Class

Public Class cExpDate
    Public yearMonth As String
    Public year As Long
    Public month As Long
    Public day As Long
    Public exDate As Date
End Class
