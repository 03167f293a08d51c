' Polls the web service for the trading account's profile in an endless loop and sets
' AcctIsTradable from the reply. ChkMS never returns, so it must run on its own thread, and it
' waits two seconds between polls. On a timeout it sets FatsWsTimeout and calls reconnectRM before
' trying again. The file also declares delegates for cross-thread UI updates and passes update
' callbacks on to updateDisplay.
Option Strict Off
Option Explicit On 
Imports PMPmanager
Imports System.Threading
Imports System.Timers
Imports System.Net
Imports System.Math
Partial Public Class frmAntenna
    Inherits System.Windows.Forms.Form

    Public Sub ChkMS()

tryAgain:
        ' i records how far the pass got: 1 until the profile call returns, then 2. The generic
        ' handler uses it to reconnect only when the service call itself failed.
        Dim i As Integer = 1
        Try
            Dim msProfile As String = webConn.MetaStock_Profile(TradingAcct)
            i = 2
            ' Reset before parsing, so a reply that does not match leaves the account untradable.
            ' A reply with fewer than three fields throws at the index check, is handled in Case 2
            ' and stays False.
            AcctIsTradable = False
            Dim profileSb As String() = Split(msProfile, "~:~")

            ' For example, "ACC1~:~T~:~T" splits into ACC1, T and T, which marks ACC1 tradable.
            ' Any other value in either flag leaves it False.
            If StrComp(profileSb(0), TradingAcct) = 0 Then
                If profileSb(1) = "T" AndAlso profileSb(2) = "T" Then
                    AcctIsTradable = True
                End If
            End If

        Catch webex As System.Net.WebException
            ' A timeout reconnects and retries at once, skipping the two-second wait. Other web
            ' errors are logged, then wait and retry. A failed call keeps the previous value.
            If webex.Status = WebExceptionStatus.Timeout Then
                FatsWsTimeout = True
                writeLog("frmAntenna.tmrChkMS_Elapsed Error, Err No: " & Err.Number & ", Desc: " & Err.Description)
                reconnectRM()
                GoTo tryAgain
            Else
                writeLog("frmAntenna.tmrChkMS_Elapsed Error, Err No: " & Err.Number & ", Desc: " & Err.Description)
            End If
        Catch ex As Exception
            Select Case i
                Case 1
                    FatsWsTimeout = True
                    writeLog("frmAntenna.tmrChkMS_Elapsed Error, Err No: " & Err.Number & ", Desc: " & Err.Description)
                    reconnectRM()
                Case 2
                    writeLog("frmAntenna.tmrChkMS_Elapsed Error, Err No: " & Err.Number & ", Desc: " & Err.Description)
            End Select
        End Try

        ' Reached after every pass except a timeout WebException, which jumps back at once.
        System.Threading.Thread.Sleep(2000)
        GoTo tryAgain

    End Sub

    Private Delegate Sub _delUpdateDisplay(ByVal conID As String, ByVal Key As String, ByVal Fid As String, ByVal Value As String)

    Private Delegate Sub displayStatusODelegate(ByVal b As Button, ByVal status As Integer)
    Private Delegate Sub displayStatusPDelegate(ByVal b As Button, ByVal status As Integer)
    Private Delegate Sub updateSBDelegate(ByVal inTs As cTradingStatus, ByVal IsDisplay As Boolean)


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try

        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Hands each callback's arguments to updateDisplay unchanged.
    ''' </summary>
    Private Sub myUpdateCallBack(ByVal conID As String, ByVal Key As String, ByVal Fid As String, ByVal Value As String)
        updateDisplay(conID, Key, Fid, Value)
    End Sub
End Class
