' Declares part of the frmAntenna form class, contributing one timer field inside regions nested
' in the designer-code region.
#Region "命名空间"

Imports System.Environment
Imports System.Threading
Imports C1.Win.C1FlexGrid
Imports JALTALIXPublic
Imports System.Data.OleDb

#End Region

Partial Public Class frmAntenna
    Inherits System.Windows.Forms.Form

#Region " Windows 窗体设计器生成的代码 "

#Region "菜单设置"
#End Region
#Region "状态栏和时钟"
    ''' <summary>
    ''' Being WithEvents, this timer can have its Tick event bound to class methods through Handles
    ''' clauses.
    ''' </summary>
    Public WithEvents tmrSaveLastData As System.Windows.Forms.Timer
#End Region

#End Region

End Class
