''' <summary>
''' Small prompt whose checkbox mirrors its state into the main form's g_DontShow flag. OK closes
''' the prompt and then runs ReadSingle(153) on the main form, while Cancel only closes.
''' </summary>
Public Class frmReadSingle

    Private Sub chkDontShow_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDontShow.CheckedChanged
        If chkDontShow.Checked = True Then
            fclsFormMain.g_DontShow = True
        Else
            fclsFormMain.g_DontShow = False
        End If
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Me.Close()
        fclsFormMain.ReadSingle(153)

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
