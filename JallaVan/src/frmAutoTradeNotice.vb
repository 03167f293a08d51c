Option Strict Off
Option Explicit On

''' <summary>Asks, after the FATS login, to set each contract up before auto-trading it.</summary>
Public Class frmAutoTradeNotice
    Inherits frmMessage

    Public Sub New()
        MyBase.New(LangStr(179))
    End Sub
End Class
