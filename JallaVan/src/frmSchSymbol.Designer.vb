Partial Class frmSchSymbol
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call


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

	'This call is required by the Windows Form Designer.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSchSymbol))
		Me.cmdConfirm = New System.Windows.Forms.Button
		Me.fgSrhSymbol = New C1.Win.C1FlexGrid.C1FlexGrid
		CType(Me.fgSrhSymbol, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'cmdConfirm
		'
		Me.cmdConfirm.Location = New System.Drawing.Point(0, 416)
		Me.cmdConfirm.Name = "cmdConfirm"
		Me.cmdConfirm.Size = New System.Drawing.Size(472, 24)
		Me.cmdConfirm.TabIndex = 1
		Me.cmdConfirm.Text = "Confirm"
		'
		'fgSrhSymbol
		'
		Me.fgSrhSymbol.ColumnInfo = "3,0,0,0,0,95,Columns:0{Width:80;AllowSorting:False;AllowDragging:False;AllowResi" & _
		"zing:False;AllowEditing:False;Style:""DataType:System.String;TextAlign:LeftCente" & _
		"r;"";}" & vbTab & "1{Width:85;AllowSorting:False;AllowDragging:False;AllowResizing:False;Allo" & _
		"wEditing:False;Style:""DataType:System.String;TextAlign:LeftCenter;"";}" & vbTab & "2{Width:2" & _
		"85;AllowSorting:False;AllowDragging:False;AllowResizing:False;AllowEditing:Fals" & _
		"e;Style:""DataType:System.String;TextAlign:LeftCenter;"";}" & vbTab
		Me.fgSrhSymbol.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
		Me.fgSrhSymbol.Location = New System.Drawing.Point(0, 0)
		Me.fgSrhSymbol.Name = "fgSrhSymbol"
		Me.fgSrhSymbol.Rows.Count = 1
		Me.fgSrhSymbol.Rows.DefaultSize = 19
		Me.fgSrhSymbol.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
		Me.fgSrhSymbol.Size = New System.Drawing.Size(472, 416)
		Me.fgSrhSymbol.TabIndex = 2
		'
		'frmSchSymbol
		'
		Me.AcceptButton = Me.cmdConfirm
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.ClientSize = New System.Drawing.Size(466, 439)
		Me.Controls.Add(Me.fgSrhSymbol)
		Me.Controls.Add(Me.cmdConfirm)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmSchSymbol"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "MetaStock RT Antenna Plus"
		CType(Me.fgSrhSymbol, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
#End Region

	Friend WithEvents fgSrhSymbol As C1.Win.C1FlexGrid.C1FlexGrid
	Friend WithEvents cmdConfirm As System.Windows.Forms.Button
End Class
