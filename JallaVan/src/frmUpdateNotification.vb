Option Strict Off
Option Explicit On

''' <summary>Tells that the server has a newer version of the program.</summary>
Public Class frmUpdateNotification
    Inherits frmMessage

    Public Sub New()
        MyBase.New(LangStr(178))
    End Sub
End Class
