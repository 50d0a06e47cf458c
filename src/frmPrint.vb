''' <summary>
''' Turns the checked boxes into bit flags in the main form's gblPrintSelect and asks the main form
''' to print. Any close, Cancel included, re-enables the main form.
''' </summary>
Public Class frmPrint
    Private Sub frmPrint_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        fclsFormMain.Enabled = True
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim combined As Integer = 0

        fclsFormMain.gblPrintSelect = 0
        If chkIPList.Checked Then
            ' Each box sets its own bit, so IP list plus error log gives 32768 Or 8192 = 40960.
            combined = combined Or 32768
        End If
        If chkZoneList.Checked Then
            combined = combined Or 16384
        End If
        If chkErrorLog.Checked Then
            combined = combined Or 8192
        End If
        If chkSensorInfo.Checked Then
            combined = combined Or 4096
        End If
        fclsFormMain.gblPrintSelect = combined
        fclsFormMain.Print()
        Me.Close()
    End Sub
End Class
