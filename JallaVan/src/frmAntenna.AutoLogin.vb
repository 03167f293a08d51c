Imports PMPmanager.modWeb

Partial Public Class frmAntenna
    Inherits System.Windows.Forms.Form

#Region " Declaration "
#End Region

#Region "Auto Login"
    Private Sub FATSAutoLogin()
        Try
            Dim FATSProcesses() As Process = Process.GetProcesses
            Dim FATSProcess As Process
            Dim FATSFoundProcess As Process
            Dim isFATSFound As Boolean = False
            For Each FATSProcess In FATSProcesses
                Try
                    ' Reading MainModule can throw for processes this one may not inspect; the
                    ' inner Catch skips those, and the first match ends the search.
                    If FATSProcess.MainModule.ModuleName.ToUpper = "FATS.EXE" And FATSProcess.MainWindowTitle.StartsWith("Advanced Trading System (.NET version)") Then
                        FATSFoundProcess = FATSProcess
                        isFATSFound = True
                        Exit For
                    End If
                Catch ex As Exception

                End Try
            Next

            If isFATSFound = True Then
                writeLog("FATS is Found.")
            Else
                writeLog("FATS Not Found.")
            End If

            If Not IsNothing(FATSFoundProcess) Then
                Dim FATSFoundHandle As IntPtr = FATSFoundProcess.MainWindowHandle
                Dim FATSHandlePtr As Int32 = FATSFoundHandle.ToInt32
                ' A zero handle means the process has no main window; only a nonzero value counts
                ' as True and lets the request be posted.
                If FATSHandlePtr Then
                    ' The text after "~:~" is this form's handle, so FATS knows which window
                    ' should receive the reply.
                    cSendProc.PostString(FATSHandlePtr, 1024, 0, "REQUEST_LOGIN~:~" & Me.Handle.ToInt32)
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cSendProc_StringOK(ByVal Result As String) Handles cSendProc.StringOK
        Try
            Dim separator As String, str As String, replacedStr As String, collection As String()

            separator = "~:~"
            str = Result
            ' Each "~:~" becomes one Chr(4) so a single-character Split can be used:
            ' "LOGIN_INFO~:~abc~:~xyz" gives {"LOGIN_INFO", "abc", "xyz"}. A reply with fewer than
            ' three parts throws and is swallowed by the Catch.
            replacedStr = str.Replace(separator, Chr(4))
            collection = replacedStr.Split(Chr(4))

            AddHandler tmrLogin.Elapsed, AddressOf tmrLogin_Elapsed

            Select Case collection(0)
                Case "LOGIN_INFO"
                    id = collection(1)
                    pw = collection(2)
                    ' The login form is filled and submitted on this form's thread.
                    tmrLogin.SynchronizingObject = Me
                    tmrLogin.Start()

                    menuCon.PerformClick()
            End Select
        Catch ex As Exception
        End Try
    End Sub

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        Select Case m.Msg
            Case 1024
                ' cSendProc assembles the incoming string from LParam and raises StringOK; every
                ' other message goes to the base form.
                cSendProc.BuildString(m.LParam)

            Case Else
                MyBase.WndProc(m)
        End Select
    End Sub

    Private Sub tmrLogin_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles tmrLogin.Elapsed
        Try
            ' Stopping and disposing here makes the login form get filled and submitted only once
            ' per started timer.
            tmrLogin.Stop()
            tmrLogin.Dispose()

            fJALTALIXLogin.Activate()
            fJALTALIXLogin.txtAcct.Text = id
            fJALTALIXLogin.txtPwd.Text = pw

            ' The login is submitted only when both an account and a password arrived; either way
            ' the stored credentials are cleared afterwards.
            If fJALTALIXLogin.txtAcct.Text <> "" And fJALTALIXLogin.txtPwd.Text <> "" Then
                fJALTALIXLogin.cmdLogin.PerformClick()
            End If
            id = ""
            pw = ""

        Catch ex As Exception
        End Try
    End Sub
#End Region

    Public Sub InsertJustSentCollection(ByVal OrderNo As Integer, ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String)
        Try
            ' Numbers already in NotifiedOrderCollection are refused, so a notification arriving
            ' before this call stops the order from being tracked as outstanding.
            If ExistIn_NotifCollection(OrderNo) = False Then
                Dim order As New cOrder
                order.accountNo = accode
                order.contractCode = contract
                order.buy = buy
                order.orderQuantity = qty
                order.inputBy = AutoTradeID
                order.orderNo = OrderNo
                Try
                    ' Keys are the order number as text; adding a duplicate key throws, which is
                    ' ignored, so the first order stored under that number stays.
                    cOrder.JustSentCollection.Add(order, CStr(OrderNo))
                Catch ex As Exception
                End Try
            Else
                writeLog(CStr(Now) & " " & "Order already exist in NotifCollection : " & CStr(OrderNo))
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DeleteJustSentCollection(ByVal OrderNo As Long)
        Try
            ' Recording the number first means a later InsertJustSentCollection for the same order
            ' is refused.
            InsertInto_NotifCollection(OrderNo)
            Dim order As cOrder
            writeLog(CStr(Now) & " " & "DeleteJustSentCollection: " & CStr(OrderNo))
            For Each order In cOrder.JustSentCollection
                writeLog(CStr(Now) & " " & "Order Num inside outstanding collection: " & CStr(order.orderNo))
            Next
            cOrder.JustSentCollection.Remove(CStr(OrderNo))

        Catch ex As Exception

        End Try
    End Sub

    Private Sub InsertInto_NotifCollection(ByVal RefNo As Long)
        Try
            cOrder.NotifiedOrderCollection.Add(RefNo, CStr(RefNo))
        Catch ex As Exception
        End Try
    End Sub

    Private Function ExistIn_NotifCollection(ByVal RefNo As Long) As Boolean
        Try
            ' Looking up a missing key throws, and the Catch turns that into False.
            Dim dBCKey As Long = CLng(cOrder.NotifiedOrderCollection(CStr(RefNo)))
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
End Class
