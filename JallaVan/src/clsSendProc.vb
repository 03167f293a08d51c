Option Strict Off
Option Explicit On

''' <summary>
''' Passes a text between this program and another program's window with window messages: one
''' message a character (its code in lParam), then one with lParam 0 to end the text.
''' </summary>
Public Class clsSendProc
    Public Event StringOK(ByVal Result As String)

    Private received As New System.Text.StringBuilder

    Private Declare Function PostMessage Lib "user32" Alias "PostMessageA" (ByVal hWnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer

    Public Sub PostString(ByVal hWnd As Integer, ByVal msg As Integer, ByVal wParam As Integer, ByVal text As String)
        For Each c As Char In text
            PostMessage(hWnd, msg, wParam, AscW(c))
        Next
        PostMessage(hWnd, msg, wParam, 0)
    End Sub

    ''' <summary>Adds one posted character; the closing 0 raises StringOK with the whole text.</summary>
    Public Sub BuildString(ByVal lParam As IntPtr)
        If lParam.ToInt32 = 0 Then
            Dim result As String = received.ToString()
            received.Length = 0
            RaiseEvent StringOK(result)
        Else
            received.Append(ChrW(lParam.ToInt32))
        End If
    End Sub
End Class
