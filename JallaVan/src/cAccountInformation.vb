''' <summary>
''' Keeps per-account records and the shared lookup collections, keyed by account code:
''' accountsCollection for local accounts, accountsCollectionFF for F-prefixed accounts and
''' userSetCollection for telephone lookups. The lookup helpers turn the ArgumentException or
''' IndexOutOfRangeException thrown by Collection.Item into an empty, False or Nothing result. An FF
''' code resolves to a local record in two steps: read accountCode from the FF entry, then index
''' accountsCollection with it. The shared collections must be assigned before any lookup, because a
''' NullReferenceException is caught only by isAccountValid and getLocalAccountFromFFAccount.
''' </summary>
Public Class cAccountInformation
    Public Shared currentAccountString As String = ""
    Public Shared currentAccountStringFF As String = ""
    Public Shared accountsCollectionFF As Collection
    Public Shared accountsCollection As Collection
    Public Shared userSetCollection As Collection
    Public Shared userNickNameCollection As Collection
    Public Const userSetAccountsMaximum As Integer = 100
    Public Const ACCOUNT_TYPE_LOCAL As Integer = 1
    Public Const ACCOUNT_TYPE_FOREIGN As Integer = 2
    Public accountCode As String = ""
    Public accountCodeFF As String = ""
    Public accountFFType As String = "A"
    Public name As String = ""
    Public status As String = ""
    Public AECode As String = ""
    Public telephone As String = ""
    Public haveOrder As Boolean = False
    Public haveOrderFF As Boolean = False
    Public nickName As String = ""

    Public Shared Function getTelephoneNumber(ByVal accountCode As String) As String
        Dim st As String
        Try
            ' A key that is not in the collection makes Item throw ArgumentException, so the
            ' result is vbNullString.
            st = userSetCollection.Item(accountCode).telephone
        Catch exp As System.ArgumentException
            st = vbNullString
        Catch exp As IndexOutOfRangeException
            st = vbNullString
        End Try
        getTelephoneNumber = st
    End Function

    Public Shared Function isAccountExist(ByVal acccountCode As String) As Boolean
        Dim st As String
        Try
            st = accountsCollection.Item(acccountCode).accountCode
            Return True
        Catch exp As System.ArgumentException
            Return False
        Catch exp As IndexOutOfRangeException
            Return False
        End Try
    End Function

    Public Shared Function isAccountExistFF(ByVal acccountCode As String) As Boolean
        Dim st As String
        Try
            st = accountsCollectionFF.Item(acccountCode).accountCode
            Return True
        Catch exp As System.ArgumentException
            Return False
        Catch exp As IndexOutOfRangeException
            Return False
        End Try
    End Function


    ''' <summary>
    ''' The length test runs before StartsWith, so a short code fails fast, but a Nothing argument
    ''' still throws here. "F000123" passes only if it is also a key in accountsCollectionFF.
    ''' </summary>
    Public Shared Function isAccountNameKindOfFF(ByVal accountCode As String) As Boolean
        If accountCode.Length <> 7 _
            OrElse Not accountCode.StartsWith("F") _
             OrElse Not isAccountExistFF(accountCode) Then
            Return False
        End If

        Return True
    End Function

    Public Shared Function isAccountValid(ByRef account As String) As Boolean
        Dim st As Object
        Dim res As Boolean = False
        Try
            st = accountsCollection.Item(account).accountCode
            ' An account counts as valid only when its status is exactly "A". A missing key falls
            ' through to the catch and gives False.
            If accountsCollection.Item(account).status = "A" Then
                res = True
            Else
                res = False
            End If
        Catch ex As Exception
            res = False
        End Try
        Return res
    End Function

    Public Shared Function getAccount(ByRef account As String) As cAccountInformation
        ' With no type given, the account is looked up as local (type 1).
        getAccount = getAccount(1, account)
    End Function

    Public Shared Function getAccount(ByVal accountType As Integer, ByVal account As String) As cAccountInformation
        Try
            If accountType = 1 Then
                Return CType(accountsCollection.Item(account), cAccountInformation)
            ElseIf accountType = 2 Then
                ' A type 2 argument is an FF code. It is mapped to its local code first, so the
                ' record returned comes from accountsCollection.
                Return CType(accountsCollection.Item(getLocalAccountFromFFAccount(account)), cAccountInformation)
            Else
                getAccount = Nothing
            End If
        Catch exp As System.ArgumentException
            getAccount = Nothing
        Catch exp As IndexOutOfRangeException
            getAccount = Nothing
        End Try
    End Function


    Public Shared Function getAppropriateFFAccountName(ByVal localFuturesAcct As String) As String
        ' kind is how many characters the input falls short of six, and is negative when the input
        ' is longer.
        Dim kind As Integer = 6 - localFuturesAcct.Length

        If IsNumeric(localFuturesAcct) Then
            ' All-digit input is zero-padded to six digits, so "123" gives "F000123".
            Return "F" & Format(CInt(localFuturesAcct), "000000")
        End If

        If (kind = 0 AndAlso localFuturesAcct.StartsWith("I")) OrElse kind < 0 Then
            Return "F" & localFuturesAcct
        End If

        Dim ch() As Char = localFuturesAcct.ToCharArray
        Dim res As String = ""
        Dim i As Integer = 0
        ' After the loop, i is the index of the first digit, or ch.Length if there is no digit.
        For i = 0 To ch.Length - 1
            If IsNumeric(ch(i)) Then
                Exit For
            End If
        Next

        If i = 1 Then
            ' Formatting 10^(kind+1) with "#" and dropping its leading "1" leaves kind+1 zeros.
            ' The single leading letter is dropped: "A123" has kind 2, giving "F" & "000" & "123"
            ' = "F000123".
            Return "F" & Format(CType((10 ^ (kind + 1)), Double), "#").Substring(1) & localFuturesAcct.Substring(i)
        End If

        ' Leading letters are kept and kind zeros are placed before the digits: "AB12" has kind 2
        ' and i 2, giving "FAB0012".
        Return "F" & localFuturesAcct.Substring(0, i) & Format(CType((10 ^ kind), Double), "#").Substring(1) & localFuturesAcct.Substring(i)

    End Function

    Public Shared Function getLocalAccountFromFFAccount(ByVal FFAccount As String) As String
        Try
            Dim acc As cAccountInformation
            ' The accountCode of an FF entry holds the matching local account code.
            acc = CType(accountsCollectionFF.Item(FFAccount), cAccountInformation)
            Return acc.accountCode
        Catch ex As Exception
            Return ""
        End Try
    End Function

End Class
