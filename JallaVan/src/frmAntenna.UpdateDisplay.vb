' Queues a display update for a connection, key, field and value onto the form's UI thread without
' waiting; it does nothing once the form is disposed and logs any failure.
Imports System
Imports System.Data.SqlClient
Imports PMPmanager
Imports AxSHDocVw

Partial Public Class frmAntenna
    Inherits System.Windows.Forms.Form

    Public Sub updateDisplay(ByVal conID As String, ByVal Key As String, ByVal Fid As String, ByVal Value As String)
        Try
            If Me.IsDisposed Then
                Exit Sub
            End If

            If IsNothing(Me.Handle) Then
                Exit Sub
            End If

            Dim args As Object() = {conID, Key, Fid, Value}

            ' BeginInvoke returns at once, and _updateDisplay later runs on the UI thread with
            ' args in this order.
            Me.BeginInvoke(New _delUpdateDisplay(AddressOf _updateDisplay), args)
        Catch ex As Exception
            writeLog(Now & " fAntenna.updateDisplay error: " & Err.Description)
        End Try
    End Sub

End Class
