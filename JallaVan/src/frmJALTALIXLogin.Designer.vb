<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmJALTALIXLogin
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtAcct As System.Windows.Forms.TextBox
    Friend WithEvents txtPwd As System.Windows.Forms.TextBox
    Friend WithEvents cmdLogin As System.Windows.Forms.Button
    Friend WithEvents CB_VirtualPlatform As System.Windows.Forms.CheckBox
    Friend WithEvents CB_24Price As System.Windows.Forms.CheckBox
    Friend WithEvents chkSsl As System.Windows.Forms.CheckBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmJALTALIXLogin))
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtAcct = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtPwd = New System.Windows.Forms.TextBox
        Me.cmdLogin = New System.Windows.Forms.Button
        Me.CB_VirtualPlatform = New System.Windows.Forms.CheckBox
        Me.CB_24Price = New System.Windows.Forms.CheckBox
        Me.chkSsl = New System.Windows.Forms.CheckBox
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 19)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Metastock Account"
        '
        'txtAcct
        '
        Me.txtAcct.Location = New System.Drawing.Point(112, 18)
        Me.txtAcct.Name = "txtAcct"
        Me.txtAcct.Size = New System.Drawing.Size(104, 22)
        Me.txtAcct.TabIndex = 1
        Me.txtAcct.Text = ""
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 19)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Password"
        '
        'txtPwd
        '
        Me.txtPwd.Location = New System.Drawing.Point(112, 46)
        Me.txtPwd.Name = "txtPwd"
        Me.txtPwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPwd.Size = New System.Drawing.Size(104, 22)
        Me.txtPwd.TabIndex = 2
        Me.txtPwd.Text = ""
        '
        'cmdLogin
        '
        Me.cmdLogin.Location = New System.Drawing.Point(8, 144)
        Me.cmdLogin.Name = "cmdLogin"
        Me.cmdLogin.Size = New System.Drawing.Size(208, 24)
        Me.cmdLogin.TabIndex = 3
        Me.cmdLogin.Tag = ""
        Me.cmdLogin.Text = "Login"
        '
        'CB_VirtualPlatform
        '
        Me.CB_VirtualPlatform.Location = New System.Drawing.Point(8, 72)
        Me.CB_VirtualPlatform.Name = "CB_VirtualPlatform"
        Me.CB_VirtualPlatform.Size = New System.Drawing.Size(208, 24)
        Me.CB_VirtualPlatform.TabIndex = 5
        Me.CB_VirtualPlatform.Text = "AutoTrade Virtual Platform"
        '
        'CB_24Price
        '
        Me.CB_24Price.Location = New System.Drawing.Point(9, 96)
        Me.CB_24Price.Name = "CB_24Price"
        Me.CB_24Price.Size = New System.Drawing.Size(208, 24)
        Me.CB_24Price.TabIndex = 6
        Me.CB_24Price.Text = "24 Hour Looping Price"
        '
        'chkSsl
        '
        Me.chkSsl.Location = New System.Drawing.Point(9, 120)
        Me.chkSsl.Name = "chkSsl"
        Me.chkSsl.TabIndex = 7
        Me.chkSsl.Text = "80 port"
        '
        'frmJALTALIXLogin
        '
        Me.AcceptButton = Me.cmdLogin
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 15)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(226, 184)
        Me.Controls.Add(Me.chkSsl)
        Me.Controls.Add(Me.CB_24Price)
        Me.Controls.Add(Me.CB_VirtualPlatform)
        Me.Controls.Add(Me.cmdLogin)
        Me.Controls.Add(Me.txtPwd)
        Me.Controls.Add(Me.txtAcct)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmJALTALIXLogin"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "MetaStock RT Antenna Plus"
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
