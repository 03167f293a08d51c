<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFATSLogin
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		InitializeComponent()
		AddHandler cmdLogin.Click, AddressOf cmdLogin_Click
	End Sub

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmFATSLogin))
		Me.cmdLogin = New System.Windows.Forms.Button
		Me.txtFATSPwd = New System.Windows.Forms.TextBox
		Me.txtFATSAcct = New System.Windows.Forms.TextBox
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.txtAcct = New System.Windows.Forms.TextBox
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label_24HrDemo = New System.Windows.Forms.Label
		Me.SuspendLayout()
		'
		'cmdLogin
		'
		Me.cmdLogin.Location = New System.Drawing.Point(8, 104)
		Me.cmdLogin.Name = "cmdLogin"
		Me.cmdLogin.Size = New System.Drawing.Size(208, 24)
		Me.cmdLogin.TabIndex = 9
		Me.cmdLogin.Tag = ""
		Me.cmdLogin.Text = "Login"
		'
		'txtFATSPwd
		'
		Me.txtFATSPwd.Location = New System.Drawing.Point(113, 46)
		Me.txtFATSPwd.Name = "txtFATSPwd"
		Me.txtFATSPwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
		Me.txtFATSPwd.Size = New System.Drawing.Size(104, 22)
		Me.txtFATSPwd.TabIndex = 7
		Me.txtFATSPwd.Text = ""
		'
		'txtFATSAcct
		'
		Me.txtFATSAcct.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
		Me.txtFATSAcct.Location = New System.Drawing.Point(113, 18)
		Me.txtFATSAcct.Name = "txtFATSAcct"
		Me.txtFATSAcct.Size = New System.Drawing.Size(104, 22)
		Me.txtFATSAcct.TabIndex = 6
		Me.txtFATSAcct.Text = ""
		'
		'Label2
		'
		Me.Label2.Location = New System.Drawing.Point(9, 46)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(80, 19)
		Me.Label2.TabIndex = 11
		Me.Label2.Text = "Password"
		'
		'Label1
		'
		Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.Location = New System.Drawing.Point(9, 18)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(104, 19)
		Me.Label1.TabIndex = 12
		Me.Label1.Text = "FATS ID"
		'
		'txtAcct
		'
		Me.txtAcct.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
		Me.txtAcct.Location = New System.Drawing.Point(113, 74)
		Me.txtAcct.Name = "txtAcct"
		Me.txtAcct.Size = New System.Drawing.Size(104, 22)
		Me.txtAcct.TabIndex = 8
		Me.txtAcct.Text = ""
		'
		'Label3
		'
		Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.Location = New System.Drawing.Point(9, 74)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(104, 18)
		Me.Label3.TabIndex = 10
		Me.Label3.Text = "Account"
		'
		'Label_24HrDemo
		'
		Me.Label_24HrDemo.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label_24HrDemo.ForeColor = System.Drawing.Color.Red
		Me.Label_24HrDemo.Location = New System.Drawing.Point(8, 136)
		Me.Label_24HrDemo.Name = "Label_24HrDemo"
		Me.Label_24HrDemo.Size = New System.Drawing.Size(208, 32)
		Me.Label_24HrDemo.TabIndex = 13
		Me.Label_24HrDemo.Text = "AutoTrade 虛擬落盤平台"
		Me.Label_24HrDemo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'frmFATSLogin
		'
		Me.AcceptButton = Me.cmdLogin
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 15)
		Me.ClientSize = New System.Drawing.Size(226, 168)
		Me.Controls.Add(Me.Label_24HrDemo)
		Me.Controls.Add(Me.txtAcct)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.cmdLogin)
		Me.Controls.Add(Me.txtFATSPwd)
		Me.Controls.Add(Me.txtFATSAcct)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label1)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmFATSLogin"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Connect FATS"
		Me.ResumeLayout(False)

	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub
	Friend WithEvents cmdLogin As System.Windows.Forms.Button
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents txtFATSPwd As System.Windows.Forms.TextBox
	Friend WithEvents txtFATSAcct As System.Windows.Forms.TextBox
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents txtAcct As System.Windows.Forms.TextBox
	Friend WithEvents Label_24HrDemo As System.Windows.Forms.Label
#End Region

End Class
