Public Class SendProcTests
    ''' <summary>A text posted a character a message, ended by 0, comes back whole once.</summary>
    <Fact>
    Public Sub BuildStringRebuildsAPostedText()
        Dim proc As New clsSendProc
        Dim results As New List(Of String)
        AddHandler proc.StringOK, Sub(r As String) results.Add(r)
        For Each c As Char In "LOGIN_INFO~:~ab~:~xy"
            proc.BuildString(New IntPtr(AscW(c)))
        Next
        Assert.Empty(results)
        proc.BuildString(IntPtr.Zero)
        proc.BuildString(New IntPtr(AscW("Z"c)))
        proc.BuildString(IntPtr.Zero)
        Assert.Equal(New String() {"LOGIN_INFO~:~ab~:~xy", "Z"}, results.ToArray())
    End Sub
End Class
