<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTradingSetting
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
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
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents cboCCT As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtCCTTime As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cboPlace As System.Windows.Forms.ComboBox
    Friend WithEvents cmdConfirm As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cmdReset As System.Windows.Forms.Button
    Friend WithEvents txtAAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtAQ As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtAAdj As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cboSellAt As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtBAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtBQ As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtBAdj As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboBuyAt As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents gbAsk As System.Windows.Forms.GroupBox
    Friend WithEvents gbBid As System.Windows.Forms.GroupBox
    Friend WithEvents txtOAAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtOBAmount As System.Windows.Forms.TextBox
    Friend WithEvents gbPosition As System.Windows.Forms.GroupBox
    Friend WithEvents txtPLimit As System.Windows.Forms.TextBox
    Friend WithEvents chkPlay As System.Windows.Forms.CheckBox
    Friend WithEvents gbEmg As System.Windows.Forms.GroupBox
    Friend WithEvents cbxAdjust As System.Windows.Forms.CheckBox
    Friend WithEvents btnDownBid As System.Windows.Forms.Button
    Friend WithEvents btnUpBid As System.Windows.Forms.Button
    Friend WithEvents txtEmgBid As System.Windows.Forms.TextBox
    Friend WithEvents txtEmgAsk As System.Windows.Forms.TextBox
    Friend WithEvents btnDownAsk As System.Windows.Forms.Button
    Friend WithEvents lblEmgAsk As System.Windows.Forms.Label
    Friend WithEvents lblEmgBid As System.Windows.Forms.Label
    Friend WithEvents btnUpAsk As System.Windows.Forms.Button
    Friend WithEvents ttpBidMarkup As System.Windows.Forms.ToolTip
    Friend WithEvents ttpAskMarkup As System.Windows.Forms.ToolTip
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmTradingSetting))
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.chkPlay = New System.Windows.Forms.CheckBox()
        Me.cboCCT = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtCCTTime = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cboPlace = New System.Windows.Forms.ComboBox()
        Me.cmdConfirm = New System.Windows.Forms.Button()
        Me.cmdReset = New System.Windows.Forms.Button()
        Me.gbAsk = New System.Windows.Forms.GroupBox()
        Me.txtOAAmount = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtAAmount = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtAQ = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtAAdj = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cboSellAt = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.gbBid = New System.Windows.Forms.GroupBox()
        Me.txtOBAmount = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtBAmount = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtBQ = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtBAdj = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cboBuyAt = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.gbPosition = New System.Windows.Forms.GroupBox()
        Me.txtPLimit = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.gbEmg = New System.Windows.Forms.GroupBox()
        Me.lblEmgBid = New System.Windows.Forms.Label()
        Me.lblEmgAsk = New System.Windows.Forms.Label()
        Me.txtEmgAsk = New System.Windows.Forms.TextBox()
        Me.btnUpAsk = New System.Windows.Forms.Button()
        Me.btnDownAsk = New System.Windows.Forms.Button()
        Me.txtEmgBid = New System.Windows.Forms.TextBox()
        Me.btnUpBid = New System.Windows.Forms.Button()
        Me.btnDownBid = New System.Windows.Forms.Button()
        Me.cbxAdjust = New System.Windows.Forms.CheckBox()
        Me.ttpBidMarkup = New System.Windows.Forms.ToolTip(Me.components)
        Me.ttpAskMarkup = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox3.SuspendLayout()
        Me.gbAsk.SuspendLayout()
        Me.gbBid.SuspendLayout()
        Me.gbPosition.SuspendLayout()
        Me.gbEmg.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox3.Controls.Add(Me.chkPlay)
        Me.GroupBox3.Controls.Add(Me.cboCCT)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.txtCCTTime)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.cboPlace)
        Me.GroupBox3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox3.Location = New System.Drawing.Point(8, 295)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(304, 93)
        Me.GroupBox3.TabIndex = 14
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Countdown Confirmation Ticket"
        '
        'chkPlay
        '
        Me.chkPlay.Checked = True
        Me.chkPlay.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPlay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPlay.Location = New System.Drawing.Point(184, 28)
        Me.chkPlay.Name = "chkPlay"
        Me.chkPlay.Size = New System.Drawing.Size(104, 27)
        Me.chkPlay.TabIndex = 23
        Me.chkPlay.Text = "Play Sound"
        '
        'cboCCT
        '
        Me.cboCCT.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cboCCT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCCT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCCT.Items.AddRange(New Object() {"Enable", "Disable"})
        Me.cboCCT.Location = New System.Drawing.Point(24, 28)
        Me.cboCCT.Name = "cboCCT"
        Me.cboCCT.Size = New System.Drawing.Size(72, 21)
        Me.cboCCT.TabIndex = 20
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(224, 55)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(64, 19)
        Me.Label13.TabIndex = 6
        Me.Label13.Text = "Seconds"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCCTTime
        '
        Me.txtCCTTime.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtCCTTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCCTTime.Location = New System.Drawing.Point(184, 55)
        Me.txtCCTTime.Name = "txtCCTTime"
        Me.txtCCTTime.Size = New System.Drawing.Size(40, 20)
        Me.txtCCTTime.TabIndex = 22
        Me.txtCCTTime.Text = ""
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(96, 55)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(88, 19)
        Me.Label14.TabIndex = 4
        Me.Label14.Text = "Order After"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboPlace
        '
        Me.cboPlace.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cboPlace.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPlace.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPlace.Items.AddRange(New Object() {"Place", "UnPlace"})
        Me.cboPlace.Location = New System.Drawing.Point(24, 55)
        Me.cboPlace.Name = "cboPlace"
        Me.cboPlace.Size = New System.Drawing.Size(72, 21)
        Me.cboPlace.TabIndex = 21
        '
        'cmdConfirm
        '
        Me.cmdConfirm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdConfirm.Location = New System.Drawing.Point(176, 397)
        Me.cmdConfirm.Name = "cmdConfirm"
        Me.cmdConfirm.Size = New System.Drawing.Size(128, 28)
        Me.cmdConfirm.TabIndex = 24
        Me.cmdConfirm.Text = "Confirm"
        '
        'cmdReset
        '
        Me.cmdReset.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdReset.Location = New System.Drawing.Point(16, 397)
        Me.cmdReset.Name = "cmdReset"
        Me.cmdReset.Size = New System.Drawing.Size(128, 28)
        Me.cmdReset.TabIndex = 23
        Me.cmdReset.Text = "Reset"
        '
        'gbAsk
        '
        Me.gbAsk.BackColor = System.Drawing.SystemColors.Control
        Me.gbAsk.Controls.Add(Me.txtOAAmount)
        Me.gbAsk.Controls.Add(Me.Label1)
        Me.gbAsk.Controls.Add(Me.txtAAmount)
        Me.gbAsk.Controls.Add(Me.Label11)
        Me.gbAsk.Controls.Add(Me.txtAQ)
        Me.gbAsk.Controls.Add(Me.Label4)
        Me.gbAsk.Controls.Add(Me.txtAAdj)
        Me.gbAsk.Controls.Add(Me.Label7)
        Me.gbAsk.Controls.Add(Me.cboSellAt)
        Me.gbAsk.Controls.Add(Me.Label8)
        Me.gbAsk.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.gbAsk.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbAsk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.gbAsk.Location = New System.Drawing.Point(8, 111)
        Me.gbAsk.Name = "gbAsk"
        Me.gbAsk.Size = New System.Drawing.Size(304, 120)
        Me.gbAsk.TabIndex = 12
        Me.gbAsk.TabStop = False
        Me.gbAsk.Text = "Ask"
        '
        'txtOAAmount
        '
        Me.txtOAAmount.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtOAAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOAAmount.Location = New System.Drawing.Point(208, 83)
        Me.txtOAAmount.Name = "txtOAAmount"
        Me.txtOAAmount.Size = New System.Drawing.Size(48, 20)
        Me.txtOAAmount.TabIndex = 18
        Me.txtOAAmount.Text = ""
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 83)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(192, 19)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "Maximum Outstanding Amount"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAAmount
        '
        Me.txtAAmount.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtAAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAAmount.Location = New System.Drawing.Point(208, 55)
        Me.txtAAmount.Name = "txtAAmount"
        Me.txtAAmount.Size = New System.Drawing.Size(48, 20)
        Me.txtAAmount.TabIndex = 17
        Me.txtAAmount.Text = ""
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(16, 55)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(192, 19)
        Me.Label11.TabIndex = 9
        Me.Label11.Text = "Maximum Trade Amount"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAQ
        '
        Me.txtAQ.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtAQ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ.Location = New System.Drawing.Point(248, 28)
        Me.txtAQ.Name = "txtAQ"
        Me.txtAQ.Size = New System.Drawing.Size(40, 20)
        Me.txtAQ.TabIndex = 15
        Me.txtAQ.Text = ""
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(216, 28)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(32, 18)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "AQ"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAAdj
        '
        Me.txtAAdj.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtAAdj.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAAdj.Location = New System.Drawing.Point(152, 28)
        Me.txtAAdj.Name = "txtAAdj"
        Me.txtAAdj.Size = New System.Drawing.Size(56, 20)
        Me.txtAAdj.TabIndex = 13
        Me.txtAAdj.Text = ""
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(120, 28)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(32, 18)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "Adj."
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboSellAt
        '
        Me.cboSellAt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cboSellAt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSellAt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSellAt.Items.AddRange(New Object() {"B1", "B2", "B3", "B4", "B5"})
        Me.cboSellAt.Location = New System.Drawing.Point(64, 28)
        Me.cboSellAt.Name = "cboSellAt"
        Me.cboSellAt.Size = New System.Drawing.Size(48, 21)
        Me.cboSellAt.TabIndex = 11
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(16, 28)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(48, 18)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Sell at"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gbBid
        '
        Me.gbBid.BackColor = System.Drawing.SystemColors.Control
        Me.gbBid.Controls.Add(Me.txtOBAmount)
        Me.gbBid.Controls.Add(Me.Label2)
        Me.gbBid.Controls.Add(Me.txtBAmount)
        Me.gbBid.Controls.Add(Me.Label9)
        Me.gbBid.Controls.Add(Me.txtBQ)
        Me.gbBid.Controls.Add(Me.Label6)
        Me.gbBid.Controls.Add(Me.txtBAdj)
        Me.gbBid.Controls.Add(Me.Label5)
        Me.gbBid.Controls.Add(Me.cboBuyAt)
        Me.gbBid.Controls.Add(Me.Label3)
        Me.gbBid.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.gbBid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbBid.Location = New System.Drawing.Point(8, 0)
        Me.gbBid.Name = "gbBid"
        Me.gbBid.Size = New System.Drawing.Size(304, 111)
        Me.gbBid.TabIndex = 11
        Me.gbBid.TabStop = False
        Me.gbBid.Text = "Bid"
        '
        'txtOBAmount
        '
        Me.txtOBAmount.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtOBAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOBAmount.Location = New System.Drawing.Point(208, 83)
        Me.txtOBAmount.Name = "txtOBAmount"
        Me.txtOBAmount.Size = New System.Drawing.Size(48, 20)
        Me.txtOBAmount.TabIndex = 10
        Me.txtOBAmount.Text = ""
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(16, 83)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(192, 19)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "Maximum Outstanding Amount"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBAmount
        '
        Me.txtBAmount.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtBAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBAmount.Location = New System.Drawing.Point(208, 55)
        Me.txtBAmount.Name = "txtBAmount"
        Me.txtBAmount.Size = New System.Drawing.Size(48, 20)
        Me.txtBAmount.TabIndex = 9
        Me.txtBAmount.Text = ""
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(16, 55)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(192, 19)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Maximum Trade Amount"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBQ
        '
        Me.txtBQ.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtBQ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBQ.Location = New System.Drawing.Point(248, 28)
        Me.txtBQ.Name = "txtBQ"
        Me.txtBQ.Size = New System.Drawing.Size(40, 20)
        Me.txtBQ.TabIndex = 7
        Me.txtBQ.Text = ""
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(216, 28)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(32, 18)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "BQ"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtBAdj
        '
        Me.txtBAdj.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtBAdj.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBAdj.Location = New System.Drawing.Point(152, 28)
        Me.txtBAdj.Name = "txtBAdj"
        Me.txtBAdj.Size = New System.Drawing.Size(56, 20)
        Me.txtBAdj.TabIndex = 5
        Me.txtBAdj.Text = ""
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(120, 28)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(32, 18)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Adj."
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboBuyAt
        '
        Me.cboBuyAt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cboBuyAt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBuyAt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboBuyAt.Items.AddRange(New Object() {"A1", "A2", "A3", "A4", "A5"})
        Me.cboBuyAt.Location = New System.Drawing.Point(64, 28)
        Me.cboBuyAt.Name = "cboBuyAt"
        Me.cboBuyAt.Size = New System.Drawing.Size(48, 21)
        Me.cboBuyAt.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(16, 28)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 18)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Buy at"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gbPosition
        '
        Me.gbPosition.BackColor = System.Drawing.SystemColors.Control
        Me.gbPosition.Controls.Add(Me.txtPLimit)
        Me.gbPosition.Controls.Add(Me.Label12)
        Me.gbPosition.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.gbPosition.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbPosition.ForeColor = System.Drawing.SystemColors.ControlText
        Me.gbPosition.Location = New System.Drawing.Point(9, 231)
        Me.gbPosition.Name = "gbPosition"
        Me.gbPosition.Size = New System.Drawing.Size(304, 60)
        Me.gbPosition.TabIndex = 13
        Me.gbPosition.TabStop = False
        Me.gbPosition.Text = "Position"
        '
        'txtPLimit
        '
        Me.txtPLimit.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtPLimit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPLimit.ForeColor = System.Drawing.Color.Black
        Me.txtPLimit.Location = New System.Drawing.Point(112, 28)
        Me.txtPLimit.Name = "txtPLimit"
        Me.txtPLimit.Size = New System.Drawing.Size(40, 20)
        Me.txtPLimit.TabIndex = 19
        Me.txtPLimit.Text = ""
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(16, 28)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(96, 18)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "Limitation    +/-"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gbEmg
        '
        Me.gbEmg.Controls.Add(Me.lblEmgBid)
        Me.gbEmg.Controls.Add(Me.lblEmgAsk)
        Me.gbEmg.Controls.Add(Me.txtEmgAsk)
        Me.gbEmg.Controls.Add(Me.btnUpAsk)
        Me.gbEmg.Controls.Add(Me.btnDownAsk)
        Me.gbEmg.Controls.Add(Me.txtEmgBid)
        Me.gbEmg.Controls.Add(Me.btnUpBid)
        Me.gbEmg.Controls.Add(Me.btnDownBid)
        Me.gbEmg.Controls.Add(Me.cbxAdjust)
        Me.gbEmg.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbEmg.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.gbEmg.Location = New System.Drawing.Point(8, 432)
        Me.gbEmg.Name = "gbEmg"
        Me.gbEmg.Size = New System.Drawing.Size(304, 48)
        Me.gbEmg.TabIndex = 25
        Me.gbEmg.TabStop = False
        Me.gbEmg.Text = "Emergency"
        '
        'lblEmgBid
        '
        Me.lblEmgBid.Location = New System.Drawing.Point(40, 20)
        Me.lblEmgBid.Name = "lblEmgBid"
        Me.lblEmgBid.Size = New System.Drawing.Size(48, 16)
        Me.lblEmgBid.TabIndex = 1
        Me.lblEmgBid.Text = "Bid Offset:"
        Me.lblEmgBid.Visible = False
        '
        'lblEmgAsk
        '
        Me.lblEmgAsk.Location = New System.Drawing.Point(160, 20)
        Me.lblEmgAsk.Name = "lblEmgAsk"
        Me.lblEmgAsk.Size = New System.Drawing.Size(56, 16)
        Me.lblEmgAsk.TabIndex = 5
        Me.lblEmgAsk.Text = "Ask Offset:"
        Me.lblEmgAsk.Visible = False
        '
        'txtEmgAsk
        '
        Me.txtEmgAsk.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtEmgAsk.Enabled = False
        Me.txtEmgAsk.Location = New System.Drawing.Point(240, 19)
        Me.txtEmgAsk.Name = "txtEmgAsk"
        Me.txtEmgAsk.ReadOnly = True
        Me.txtEmgAsk.Size = New System.Drawing.Size(24, 18)
        Me.txtEmgAsk.TabIndex = 7
        Me.txtEmgAsk.Text = "0"
        Me.txtEmgAsk.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtEmgAsk.Visible = False
        '
        'btnUpAsk
        '
        Me.btnUpAsk.Location = New System.Drawing.Point(264, 17)
        Me.btnUpAsk.Name = "btnUpAsk"
        Me.btnUpAsk.Size = New System.Drawing.Size(16, 23)
        Me.btnUpAsk.TabIndex = 8
        Me.btnUpAsk.Text = "+"
        Me.btnUpAsk.Visible = False
        '
        'btnDownAsk
        '
        Me.btnDownAsk.Location = New System.Drawing.Point(224, 17)
        Me.btnDownAsk.Name = "btnDownAsk"
        Me.btnDownAsk.Size = New System.Drawing.Size(16, 23)
        Me.btnDownAsk.TabIndex = 6
        Me.btnDownAsk.Text = "-"
        Me.btnDownAsk.Visible = False
        '
        'txtEmgBid
        '
        Me.txtEmgBid.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtEmgBid.Enabled = False
        Me.txtEmgBid.Location = New System.Drawing.Point(112, 19)
        Me.txtEmgBid.Name = "txtEmgBid"
        Me.txtEmgBid.ReadOnly = True
        Me.txtEmgBid.Size = New System.Drawing.Size(24, 18)
        Me.txtEmgBid.TabIndex = 3
        Me.txtEmgBid.Text = "0"
        Me.txtEmgBid.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtEmgBid.Visible = False
        '
        'btnUpBid
        '
        Me.btnUpBid.Location = New System.Drawing.Point(136, 17)
        Me.btnUpBid.Name = "btnUpBid"
        Me.btnUpBid.Size = New System.Drawing.Size(16, 23)
        Me.btnUpBid.TabIndex = 4
        Me.btnUpBid.Text = "+"
        Me.btnUpBid.Visible = False
        '
        'btnDownBid
        '
        Me.btnDownBid.Location = New System.Drawing.Point(96, 17)
        Me.btnDownBid.Name = "btnDownBid"
        Me.btnDownBid.Size = New System.Drawing.Size(16, 23)
        Me.btnDownBid.TabIndex = 2
        Me.btnDownBid.Text = "-"
        Me.btnDownBid.Visible = False
        '
        'cbxAdjust
        '
        Me.cbxAdjust.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxAdjust.Location = New System.Drawing.Point(8, 16)
        Me.cbxAdjust.Name = "cbxAdjust"
        Me.cbxAdjust.Size = New System.Drawing.Size(16, 24)
        Me.cbxAdjust.TabIndex = 0
        '
        'ttpBidMarkup
        '
        Me.ttpBidMarkup.AutomaticDelay = 100
        '
        'ttpAskMarkup
        '
        Me.ttpAskMarkup.AutomaticDelay = 100
        '
        'frmTradingSetting
        '
        Me.AcceptButton = Me.cmdConfirm
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 15)
        Me.ClientSize = New System.Drawing.Size(322, 488)
        Me.Controls.Add(Me.gbEmg)
        Me.Controls.Add(Me.gbPosition)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.cmdConfirm)
        Me.Controls.Add(Me.cmdReset)
        Me.Controls.Add(Me.gbAsk)
        Me.Controls.Add(Me.gbBid)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTradingSetting"
        Me.Text = "Trading Settings"
        Me.GroupBox3.ResumeLayout(False)
        Me.gbAsk.ResumeLayout(False)
        Me.gbBid.ResumeLayout(False)
        Me.gbPosition.ResumeLayout(False)
        Me.gbEmg.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
