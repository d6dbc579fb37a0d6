''' <summary>
''' Asks the user to confirm disabling the alert, with No as the default button, then closes the
''' form: Yes sets DialogResult to Abort, No sets it to OK.
''' </summary>
Public Class FServiceAlert

    Private Sub cmdDisable_Click(sender As System.Object, e As System.EventArgs) Handles cmdDisable.Click

        If MessageBox.Show("Are you sure you wish to disable this alert?", "Confirm disable", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
            Me.DialogResult = Windows.Forms.DialogResult.Abort
        Else
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
        Me.Close()
    End Sub
End Class
