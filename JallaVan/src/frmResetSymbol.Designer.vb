Partial Class frmResetSymbol
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

	End Sub

	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmResetSymbol))
		Me.cmdRst = New System.Windows.Forms.Button
		Me.cmdRstAll = New System.Windows.Forms.Button
		Me.fgRstSymbol = New C1.Win.C1FlexGrid.C1FlexGrid
		Me.cmdUpdate = New System.Windows.Forms.Button
		CType(Me.fgRstSymbol, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'cmdRst
		'
		Me.cmdRst.Location = New System.Drawing.Point(0, 236)
		Me.cmdRst.Name = "cmdRst"
		Me.cmdRst.Size = New System.Drawing.Size(240, 24)
		Me.cmdRst.TabIndex = 2
		Me.cmdRst.Text = "Reset Selected"
		'
		'cmdRstAll
		'
		Me.cmdRstAll.Location = New System.Drawing.Point(0, 260)
		Me.cmdRstAll.Name = "cmdRstAll"
		Me.cmdRstAll.Size = New System.Drawing.Size(240, 24)
		Me.cmdRstAll.TabIndex = 3
		Me.cmdRstAll.Text = "Reset All"
		'
		'fgRstSymbol
		'
		Me.fgRstSymbol.ColumnInfo = "2,0,0,0,0,95,Columns:0{Width:85;AllowSorting:False;AllowDragging:False;AllowResi" & _
		"zing:False;AllowEditing:False;Style:""DataType:System.String;TextAlign:LeftCente" & _
		"r;"";StyleFixed:""TextAlign:LeftCenter;"";}" & vbTab & "1{Width:133;AllowSorting:False;AllowDragg" & _
		"ing:False;AllowResizing:False;Style:""DataType:System.String;TextAlign:LeftCente" & _
		"r;"";StyleFixed:""TextAlign:LeftCenter;"";}" & vbTab
		Me.fgRstSymbol.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
		Me.fgRstSymbol.Location = New System.Drawing.Point(0, 0)
		Me.fgRstSymbol.Name = "fgRstSymbol"
		Me.fgRstSymbol.Rows.Count = 1
		Me.fgRstSymbol.Rows.DefaultSize = 19
		Me.fgRstSymbol.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.fgRstSymbol.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
		Me.fgRstSymbol.Size = New System.Drawing.Size(240, 213)
		Me.fgRstSymbol.TabIndex = 3
		'
		'cmdUpdate
		'
		Me.cmdUpdate.Location = New System.Drawing.Point(0, 214)
		Me.cmdUpdate.Name = "cmdUpdate"
		Me.cmdUpdate.Size = New System.Drawing.Size(240, 24)
		Me.cmdUpdate.TabIndex = 1
		Me.cmdUpdate.Text = "Update All"
		'
		'frmResetSymbol
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 15)
		Me.ClientSize = New System.Drawing.Size(240, 282)
		Me.Controls.Add(Me.cmdUpdate)
		Me.Controls.Add(Me.fgRstSymbol)
		Me.Controls.Add(Me.cmdRstAll)
		Me.Controls.Add(Me.cmdRst)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmResetSymbol"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "MetaStock RT Antenna Plus"
		CType(Me.fgRstSymbol, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
#End Region

	Friend WithEvents cmdRst As System.Windows.Forms.Button
	Friend WithEvents cmdRstAll As System.Windows.Forms.Button
	Friend WithEvents fgRstSymbol As C1.Win.C1FlexGrid.C1FlexGrid
	Friend WithEvents cmdUpdate As System.Windows.Forms.Button
End Class
