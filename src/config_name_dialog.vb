''' <summary>
''' Asks the user for a profile name and sets DialogResult to OK only when the text box is not
''' empty. Pressing Enter in the box runs the same check as the OK button.
''' </summary>
Public Class config_name_dialog
    Inherits System.Windows.Forms.Form

    Private Sub config_name_dialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        'make sure the name has text.
        If (config_name.Text.Length <= 0) Then
            MessageBox.Show("You must choose a valid profile name, which is ANYTHING other than a blank name.", "Please choose a valid profile name.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            config_name.Focus()
        Else
            config_name.Focus()
            ' Setting DialogResult closes a form shown with ShowDialog and hands OK back to the
            ' caller.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub config_name_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged

    End Sub

    Private Sub config_name_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles config_name.KeyDown
        ' Enter goes through the same check as clicking OK.
        If (e.KeyValue = Keys.Enter) Then
            ' KeyEventArgs derives from EventArgs, so the key event's arguments can go straight to
            ' the click handler.
            Button1_Click(sender, e)
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click


    End Sub
End Class
