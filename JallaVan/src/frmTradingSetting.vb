''' <summary>
''' Edits the trading settings of the symbol in the row selected in fAntenna.fgV, with a bid side,
''' an ask side, a position limit and a countdown section. Load copies the cTradingStatus returned
''' by getTrade into the controls, and Reset copies it again. Confirm checks every entry, writes the
''' values back into the same object, and passes it to updateLastTrade when isInTradeColl reports
''' the symbol. Quantity edits feed the amount boxes through the TextChanged handlers, so ts must be
''' loaded with each quantity before its amounts. The offset buttons change ts at once rather than
''' waiting for Confirm, and closing the form by any route clears ts.isSetting.
''' </summary>
Public Class frmTradingSetting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The settings object being edited. Confirm writes into it directly, and the offset buttons
    ''' change it while the form is open.
    ''' </summary>
    Private ts As cTradingStatus

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

#End Region

    Private Sub frmTradingSetting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sName As String
        ' The key is the text in column 0 of the first selected row of the grid on fAntenna.
        sName = fAntenna.fgV(fAntenna.fgV.Selection.r1, 0)
        ts = getTrade(sName)
        ' If getTrade returns Nothing, no control is filled or translated; only the tooltips below
        ' are set.
        If Not ts Is Nothing Then
            Me.Text = LangStr(161)
            gbBid.Text = LangStr(139) & ts.symbol
            Label3.Text = LangStr(140)
            Label5.Text = LangStr(141)
            Label6.Text = LangStr(142)
            Label9.Text = LangStr(143)
            Label2.Text = LangStr(144)
            ' ts holds the price choices as 1-based numbers and the combo boxes are 0-based, so
            ' selA = 1 selects the first item. Confirm adds the 1 back.
            cboBuyAt.SelectedIndex = ts.selA - 1
            ' Setting txtBQ raises txtBQ_TextChanged, which overwrites both bid amount boxes from
            ' the quantity. That is why the stored amounts are assigned on the next lines, after
            ' it.
            txtBAdj.Text = ts.BAdj
            txtBQ.Text = ts.BQ
            txtBAmount.Text = ts.maxDoneBid
            txtOBAmount.Text = ts.maxOutBid
            gbAsk.Text = LangStr(145) & ts.symbol
            Label8.Text = LangStr(146)
            Label7.Text = LangStr(141)
            Label4.Text = LangStr(147)
            Label11.Text = LangStr(143)
            Label1.Text = LangStr(144)
            cboSellAt.SelectedIndex = ts.selB - 1
            ' Same order as the bid side: txtAQ comes before the two ask amounts, so the stored
            ' amounts replace the ones txtAQ_TextChanged derives.
            txtAAdj.Text = ts.AAdj
            txtAQ.Text = ts.AQ
            txtAAmount.Text = ts.maxDoneAsk
            txtOAAmount.Text = ts.maxOutAsk


            gbPosition.Text = LangStr(180)
            Label12.Text = LangStr(181)
            txtPLimit.Text = ts.PLimit

            GroupBox3.Text = LangStr(148)
            ' The items are replaced in place, so each of these combo boxes must already hold at
            ' least two items. Index 0 means on and index 1 means off, which is the mapping
            ' Confirm reads back.
            Me.cboCCT.Items(0) = LangStr(149)
            Me.cboCCT.Items(1) = LangStr(150)
            cboPlace.Items(0) = LangStr(151)
            cboPlace.Items(1) = LangStr(152)
            Label14.Text = LangStr(153)
            Label13.Text = LangStr(154)
            If ts.CCTEnabled = True Then
                cboCCT.SelectedIndex = 0
            Else
                cboCCT.SelectedIndex = 1
            End If
            If ts.AutoAct = True Then
                cboPlace.SelectedIndex = 0
            Else
                cboPlace.SelectedIndex = 1
            End If
            txtCCTTime.Text = ts.Countdown
            If ts.PlaySound = True Then
                chkPlay.Checked = True
            Else
                chkPlay.Checked = False
            End If
            chkPlay.Text = LangStr(185)

            ' Greys out the countdown controls when the stored choice is off.
            ' cboCCT_SelectedIndexChanged keeps them in step with later changes.
            If Me.cboCCT.SelectedIndex = 1 Then
                cboPlace.Enabled = False
                txtCCTTime.Enabled = False
                chkPlay.Enabled = False
            End If
            cmdReset.Text = LangStr(159)
            cmdConfirm.Text = LangStr(82)

            txtEmgBid.Text = ts.doneBidOffset
            txtEmgAsk.Text = ts.doneAskOffset
        End If
        ' These tooltips are set whether or not a settings object was found.
        ttpBidMarkup.SetToolTip(txtBAdj, LangStr(186))
        ttpBidMarkup.SetToolTip(Label5, LangStr(186))
        ttpAskMarkup.SetToolTip(txtAAdj, LangStr(186))
        ttpAskMarkup.SetToolTip(Label7, LangStr(186))
    End Sub

    ''' <summary>
    ''' Puts every stored value back into the controls, with the quantity-before-amount order that
    ''' Load uses. It does not restore chkPlay.
    ''' </summary>
    Private Sub cmdReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReset.Click
        gbBid.Text = LangStr(139) & ts.symbol
        cboBuyAt.SelectedIndex = ts.selA - 1
        txtBAdj.Text = ts.BAdj
        txtBQ.Text = ts.BQ
        txtBAmount.Text = ts.maxDoneBid
        txtOBAmount.Text = ts.maxOutBid
        gbAsk.Text = LangStr(145) & ts.symbol
        cboSellAt.SelectedIndex = ts.selB - 1
        txtAAdj.Text = ts.AAdj
        txtAQ.Text = ts.AQ
        txtAAmount.Text = ts.maxDoneAsk
        txtOAAmount.Text = ts.maxOutAsk

        txtPLimit.Text = ts.PLimit

        If ts.CCTEnabled = True Then
            cboCCT.SelectedIndex = 0
        Else
            cboCCT.SelectedIndex = 1
        End If
        If ts.AutoAct = True Then
            cboPlace.SelectedIndex = 0
        Else
            cboPlace.SelectedIndex = 1
        End If
        txtCCTTime.Text = ts.Countdown
        ' Only the disabling case is handled here; re-enabling is left to
        ' cboCCT_SelectedIndexChanged.
        If cboCCT.SelectedIndex = 1 Then
            cboPlace.Enabled = False
            txtCCTTime.Enabled = False
        End If
        ' The offsets are cleared in ts itself at this point, not held until Confirm, so
        ' cancelling the form afterwards still leaves them at zero.
        ts.doneAskOffset = 0
        ts.doneBidOffset = 0
        txtEmgBid.Text = ts.doneBidOffset
        txtEmgAsk.Text = ts.doneAskOffset
    End Sub

    Private Sub cmdConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConfirm.Click
        ' ''''''''''''''''''''''''''''''''''''''''''''
        '  Validation
        ' ''''''''''''''''''''''''''''''''''''''''''''
        On Error GoTo ErrHandler

        ' Every entry is checked before ts is written, so a refused entry leaves ts as it was. A
        ' CInt fails on empty or non-numeric text, and a value out of range raises below.
        Dim bError As Boolean
        bError = False
        ' Or evaluates every operand, so each CInt runs even when an earlier test has already
        ' failed. Quantities, amounts and the position limit must be at least 1, the countdown may
        ' be 0, and the two adjustments only need to be numeric, so they may be negative.
        If Not IsNumeric(txtBAdj.Text) Or Not IsNumeric(txtAAdj.Text) Or _
            CInt(txtBQ.Text) <= 0 Or CInt(txtAQ.Text) <= 0 Or _
            CInt(txtBAmount.Text) <= 0 Or CInt(txtAAmount.Text) <= 0 Or _
            CInt(txtOBAmount.Text) <= 0 Or CInt(txtOAAmount.Text) <= 0 Or _
            CInt(txtPLimit.Text) <= 0 Or CInt(txtCCTTime.Text) < 0 Then
            bError = True
        End If

        If bError Then
            ' Raising jumps to ErrHandler. The form stays open with the user's entries in place.
            Err.Raise(20000)
        End If

        ts.selA = cboBuyAt.SelectedIndex + 1
        ts.BAdj = CInt(txtBAdj.Text)
        ts.BQ = CInt(txtBQ.Text)
        ts.maxDoneBid = CInt(txtBAmount.Text)
        ts.maxOutBid = CInt(txtOBAmount.Text)
        ts.selB = cboSellAt.SelectedIndex + 1
        ts.AAdj = CInt(txtAAdj.Text)
        ts.AQ = CInt(txtAQ.Text)
        ts.maxDoneAsk = CInt(txtAAmount.Text)
        ts.maxOutAsk = CInt(txtOAAmount.Text)
        ts.PLimit = CInt(txtPLimit.Text)
        If cboCCT.SelectedIndex = 0 Then
            ts.CCTEnabled = True
        Else
            ts.CCTEnabled = False
        End If
        If cboPlace.SelectedIndex = 0 Then
            ts.AutoAct = True
        Else
            ts.AutoAct = False
        End If
        ts.Countdown = CInt(txtCCTTime.Text)
        If chkPlay.Checked = True Then
            ts.PlaySound = True
        Else
            ts.PlaySound = False
        End If

        ' Settings are passed on to updateLastTrade only for symbols that isInTradeColl reports;
        ' otherwise the changes live only in ts.
        If isInTradeColl(ts.symbol) Then
            updateLastTrade(ts)
        End If

        ' Closing raises the Closing event, which clears ts.isSetting.
        Me.Close()

        ' ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '  End of Validation
        ' ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Exit Sub
ErrHandler:
        ' Any error raised in this method ends up here, whether from the range check, from a CInt
        ' conversion or from updateLastTrade, and it shows one generic message.
        MsgBox(LangStr(182), MsgBoxStyle.Exclamation)
    End Sub

    ''' <summary>
    ''' Index 1 means the countdown is off, so its placement choice, its time and its sound option
    ''' are disabled together.
    ''' </summary>
    Private Sub cboCCT_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCCT.SelectedIndexChanged
        If Me.cboCCT.SelectedIndex = 1 Then
            cboPlace.Enabled = False
            txtCCTTime.Enabled = False
            chkPlay.Enabled = False
        Else
            cboPlace.Enabled = True
            txtCCTTime.Enabled = True
            chkPlay.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Both adjustment boxes use DigitMDOnly while every count box uses PosIntOnly. The adjustments
    ''' accept signed values, as the -25 set in txtAQ_LostFocus shows. A return of 0 means the key
    ''' is rejected, and Handled then stops it from reaching the box.
    ''' </summary>
    Private Sub txtAAdj_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAAdj.KeyPress
        Dim KeyAsc As Short
        KeyAsc = Asc(e.KeyChar)
        KeyAsc = DigitMDOnly(KeyAsc)
        If KeyAsc = 0 Then e.Handled = True
    End Sub

    Private Sub txtAAmount_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAAmount.KeyPress
        Dim KeyAsc As Short
        KeyAsc = Asc(e.KeyChar)
        KeyAsc = PosIntOnly(KeyAsc)
        If KeyAsc = 0 Then e.Handled = True
    End Sub

    Private Sub txtAQ_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ.KeyPress
        Dim KeyAsc As Short
        KeyAsc = Asc(e.KeyChar)
        KeyAsc = PosIntOnly(KeyAsc)
        If KeyAsc = 0 Then e.Handled = True
    End Sub

    Private Sub txtBAdj_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBAdj.KeyPress
        Dim KeyAsc As Short
        KeyAsc = Asc(e.KeyChar)
        KeyAsc = DigitMDOnly(KeyAsc)
        If KeyAsc = 0 Then e.Handled = True
    End Sub

    Private Sub txtBAmount_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBAmount.KeyPress
        Dim KeyAsc As Short
        KeyAsc = Asc(e.KeyChar)
        KeyAsc = PosIntOnly(KeyAsc)
        If KeyAsc = 0 Then e.Handled = True
    End Sub

    Private Sub txtBQ_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBQ.KeyPress
        Dim KeyAsc As Short
        KeyAsc = Asc(e.KeyChar)
        KeyAsc = PosIntOnly(KeyAsc)
        If KeyAsc = 0 Then e.Handled = True
    End Sub

    Private Sub txtCCTTime_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCCTTime.KeyPress
        Dim KeyAsc As Short
        KeyAsc = Asc(e.KeyChar)
        KeyAsc = PosIntOnly(KeyAsc)
        If KeyAsc = 0 Then e.Handled = True
    End Sub

    Private Sub txtOAAmount_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtOAAmount.KeyPress
        Dim KeyAsc As Short
        KeyAsc = Asc(e.KeyChar)
        KeyAsc = PosIntOnly(KeyAsc)
        If KeyAsc = 0 Then e.Handled = True
    End Sub

    Private Sub txtOBAmount_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtOBAmount.KeyPress
        Dim KeyAsc As Short
        KeyAsc = Asc(e.KeyChar)
        KeyAsc = PosIntOnly(KeyAsc)
        If KeyAsc = 0 Then e.Handled = True
    End Sub

    Private Sub txtPLimit_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPLimit.KeyPress
        Dim KeyAsc As Short
        KeyAsc = Asc(e.KeyChar)
        KeyAsc = PosIntOnly(KeyAsc)
        If KeyAsc = 0 Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Runs on every close, whether from Confirm or from the window's own close button.
    ''' </summary>
    Private Sub frmTradingSetting_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ts.isSetting = False
    End Sub

    ''' <summary>
    ''' Shows or hides the offset display and its four step buttons. It only affects visibility, not
    ''' the values.
    ''' </summary>
    Private Sub cbxAdjust_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxAdjust.CheckedChanged
        lblEmgBid.Visible = cbxAdjust.Checked
        lblEmgAsk.Visible = cbxAdjust.Checked
        txtEmgBid.Visible = cbxAdjust.Checked
        txtEmgAsk.Visible = cbxAdjust.Checked
        btnUpBid.Visible = cbxAdjust.Checked
        btnDownBid.Visible = cbxAdjust.Checked
        btnUpAsk.Visible = cbxAdjust.Checked
        btnDownAsk.Visible = cbxAdjust.Checked
    End Sub

    ''' <summary>
    ''' Each click moves the offset in ts by 1 immediately, and the box only displays the result.
    ''' Confirm never reads txtEmgBid or txtEmgAsk.
    ''' </summary>
    Private Sub btnUpBid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUpBid.Click
        ts.doneBidOffset += 1
        txtEmgBid.Text = ts.doneBidOffset
    End Sub

    Private Sub btnDownBid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDownBid.Click
        ts.doneBidOffset -= 1
        txtEmgBid.Text = ts.doneBidOffset
    End Sub

    Private Sub btnUpAsk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUpAsk.Click
        ts.doneAskOffset += 1
        txtEmgAsk.Text = ts.doneAskOffset
    End Sub

    Private Sub btnDownAsk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDownAsk.Click
        ts.doneAskOffset -= 1
        txtEmgAsk.Text = ts.doneAskOffset
    End Sub

    ''' <summary>
    ''' With a numeric bid quantity of 10 or more and a bid adjustment below 25, the user is offered
    ''' an adjustment of 25. For example, BQ = 12 and BAdj = 10 leads to the prompt, and OK sets 25.
    ''' Next, a quantity above the outstanding bid amount brings a warning, where OK moves focus
    ''' back to the quantity box.
    ''' </summary>
    Private Sub txtBQ_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBQ.LostFocus
        If Not IsNumeric(txtBQ.Text) Then
            MessageBox.Show(LangStr(187), LangStr(188), MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Moving focus back here makes the user deal with non-numeric text before leaving the
            ' box.
            txtBQ.Focus()
        Else
            Dim iBQ As Integer
            iBQ = CInt(txtBQ.Text)
            If iBQ >= 10 AndAlso IsNumeric(txtBAdj.Text) Then
                If CInt(txtBAdj.Text) < 25 Then
                    If MessageBox.Show(LangStr(189), LangStr(190), MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1) = DialogResult.OK Then
                        txtBAdj.Text = "25"
                    End If
                End If
            End If
            If IsNumeric(txtOBAmount.Text) AndAlso iBQ > CInt(txtOBAmount.Text) Then
                If MessageBox.Show(LangStr(142) & LangStr(191), LangStr(192), MessageBoxButtons.OKCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1) = DialogResult.OK Then
                    txtBQ.Focus()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirror of txtBQ_LostFocus with the sign reversed. For example, AQ = 12 and AAdj = -10 is
    ''' above -25, so the user is offered -25.
    ''' </summary>
    Private Sub txtAQ_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ.LostFocus
        If Not IsNumeric(txtAQ.Text) Then
            MessageBox.Show(LangStr(187), LangStr(188), MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtAQ.Focus()
        Else
            Dim iAQ As Integer
            iAQ = CInt(txtAQ.Text)
            If iAQ >= 10 AndAlso IsNumeric(txtAAdj.Text) Then
                If CInt(txtAAdj.Text) > -25 Then
                    If MessageBox.Show(LangStr(189), LangStr(190), MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1) = DialogResult.OK Then
                        txtAAdj.Text = "-25"
                    End If
                End If
            End If
            If IsNumeric(txtOAAmount.Text) AndAlso iAQ > CInt(txtOAAmount.Text) Then
                If MessageBox.Show(LangStr(147) & LangStr(191), LangStr(192), MessageBoxButtons.OKCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1) = DialogResult.OK Then
                    txtAQ.Focus()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each numeric edit of the quantity sets the outstanding bid amount equal to it and the done
    ''' bid amount to 15 times it. For example, BQ = 4 gives txtOBAmount = 4 and txtBAmount = 60,
    ''' replacing anything typed there before.
    ''' </summary>
    Private Sub txtBQ_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBQ.TextChanged
        If IsNumeric(txtBQ.Text) Then
            txtOBAmount.Text = txtBQ.Text
            txtBAmount.Text = CInt(txtBQ.Text) * 15
        End If
    End Sub

    ''' <summary>
    ''' Ask-side version of txtBQ_TextChanged. For example, AQ = 3 gives txtAAmount = 45 and
    ''' txtOAAmount = 3.
    ''' </summary>
    Private Sub txtAQ_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ.TextChanged
        If IsNumeric(txtAQ.Text) Then
            txtAAmount.Text = CInt(txtAQ.Text) * 15
            txtOAAmount.Text = txtAQ.Text
        End If
    End Sub

    ''' <summary>
    ''' The same quantity-against-amount warning as txtBQ_LostFocus, checked when leaving the amount
    ''' box. It returns silently unless both boxes are numeric.
    ''' </summary>
    Private Sub txtOBAmount_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOBAmount.LostFocus
        If Not IsNumeric(txtBQ.Text) Or Not IsNumeric(txtOBAmount.Text) Then Exit Sub
        If CInt(txtBQ.Text) > CInt(txtOBAmount.Text) Then
            If MessageBox.Show(LangStr(142) & LangStr(191), LangStr(192), MessageBoxButtons.OKCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1) = DialogResult.OK Then
                txtOBAmount.Focus()
            End If
        End If
    End Sub

    Private Sub txtOAAmount_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOAAmount.LostFocus
        If Not IsNumeric(txtAQ.Text) Or Not IsNumeric(txtOAAmount.Text) Then Exit Sub
        If CInt(txtAQ.Text) > CInt(txtOAAmount.Text) Then
            If MessageBox.Show(LangStr(147) & LangStr(191), LangStr(192), MessageBoxButtons.OKCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1) = DialogResult.OK Then
                txtOAAmount.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Applies the same tooltip text that Load sets, each time the mouse moves over the box; the
    ''' three handlers below do the same for their controls.
    ''' </summary>
    Private Sub txtBAdj_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtBAdj.MouseMove
        ttpBidMarkup.SetToolTip(txtBAdj, LangStr(186))

    End Sub

    Private Sub Label5_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label5.MouseMove
        ttpBidMarkup.SetToolTip(Label5, LangStr(186))
    End Sub

    Private Sub txtAAdj_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtAAdj.MouseMove
        ttpAskMarkup.SetToolTip(txtAAdj, LangStr(186))

    End Sub

    Private Sub Label7_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label7.MouseMove
        ttpAskMarkup.SetToolTip(Label7, LangStr(186))
    End Sub
End Class
