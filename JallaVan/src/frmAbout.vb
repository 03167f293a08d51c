' Shows the about dialog and rebuilds its title and text from LangStr whenever its visibility
' changes. OK and the close box both just hide the form, so the same instance can be shown again.
Option Strict Off
Option Explicit On 

Public Class frmAbout

   
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Me.Visible = False
    End Sub
    Private Sub frmAbout_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        Me.Visible = False
        ' Cancelling the close keeps the form undisposed, so later Show calls reuse it.
        e.Cancel = True
        Exit Sub

    End Sub
    Private Sub frmAbout_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged

        Me.Text = LangStr(88) & LangStr(0)
        lblAbout.Text = LangStr(0) & vbCrLf & LangStr(89)

    End Sub
End Class
