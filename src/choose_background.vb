''' <summary>
''' A dialog for editing the background options of a reminder_settings object: image path, image
''' layout, background color and random-color display. load_settings must run before the form is
''' shown, because it fills the controls and keeps the settings object and the MainForm used later.
''' The OK button copies the control values back into that object and closes with an OK result,
''' unless an image is requested but its file is missing. The preview button copies the same values
''' and passes them to MainForm.preview_reminder. The previewed image is loaded with Image.FromFile,
''' which holds its file open, so each replaced image is disposed, as is the last one on OK or
''' Cancel.
''' </summary>
Public Class choose_background

    Public selected_rms As New reminder_settings
    Public mainfrm As MainForm  'we'll toss this in later for the preview button

    ''' <summary>
    ''' Keeps rms in selected_rms and mform in mainfrm, which the OK and preview handlers later
    ''' write to and call.
    ''' </summary>
    Sub load_settings(ByVal rms As reminder_settings, ByRef mform As MainForm)
        selected_rms = rms
        mainfrm = mform
        ' Only an existing file is previewed here, so a stale stored path leaves the picture and
        ' picker empty instead of raising an error box.
        If String.IsNullOrEmpty(selected_rms.background_image_file_path) = False AndAlso _
            IO.File.Exists(selected_rms.background_image_file_path) Then
            image_path.Text = selected_rms.background_image_file_path
            image_of.FileName = selected_rms.background_image_file_path
            preview_image()
        End If
        cdiag.Color = selected_rms.background_color
        Label1.BackColor = selected_rms.background_color

        random_colors_check.Checked = rms.display_random_colors
        random_colors_freq.Enabled = rms.display_random_colors
        'choose background_layout
        If selected_rms.bk_layout > System.Windows.Forms.ImageLayout.Zoom Or selected_rms.bk_layout < System.Windows.Forms.ImageLayout.None Then selected_rms.bk_layout = Windows.Forms.ImageLayout.None
        ' The layout number is used directly as the combo index, so the combo's item order must
        ' follow ImageLayout's numbering.
        background_layout.SelectedIndex = selected_rms.bk_layout

        use_bk_image.Checked = selected_rms.use_background_image
        ' A stored frequency below 1, such as 0, is raised to 1 before it reaches the control.
        If selected_rms.random_color_frequency < 1 Then selected_rms.random_color_frequency = 1
        random_colors_freq.Value = selected_rms.random_color_frequency
    End Sub

    Private Sub preview_image()
        If IO.File.Exists(image_path.Text) = False Then
            MessageBox.Show("Your image, '" & image_path.Text & "', does not exist.  Please choose another image.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        Else
            Try
                ' The new image is loaded before the old one is disposed, so a failed load leaves
                ' the previous preview showing.
                Dim new_image As Image = Image.FromFile(image_path.Text)
                ' Releases the file of the image shown before.
                If preview_pic.Image IsNot Nothing Then preview_pic.Image.Dispose()
                preview_pic.Image = new_image
            Catch ex As Exception
                MessageBox.Show("There was an error displaying your image: " & ex.Message & vbNewLine & "Please choose another image.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try
            ' Reached only after a successful load, so choosing a usable image also turns the
            ' image option on.
            use_bk_image.Checked = True
        End If
    End Sub
    Private Sub choose_color_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles choose_color_button.Click
        If cdiag.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The chosen color is kept in Label1.BackColor, which the OK and preview handlers
            ' read.
            Label1.BackColor = cdiag.Color
            background_image.BackColor = Label1.BackColor
        End If
    End Sub

    Private Sub ok_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ok_button.Click
        ' The settings are written before the file check, so they are already changed when the
        ' warning below stops the dialog from closing.
        selected_rms.bk_layout = background_layout.SelectedIndex
        selected_rms.background_image_file_path = image_path.Text
        selected_rms.background_color = Label1.BackColor
        selected_rms.use_background_image = use_bk_image.Checked
        selected_rms.display_random_colors = random_colors_check.Checked
        selected_rms.random_color_frequency = Decimal.ToInt32(random_colors_freq.Value)
        If selected_rms.use_background_image = True AndAlso IO.File.Exists(selected_rms.background_image_file_path) = False Then
            MessageBox.Show("You have selected an image which doesn't exist.  Please choose an image that " & _
                            "exists or uncheck 'Use background image'", "Please choose existing image", _
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Else
            ' Disposing the preview releases the image file before the dialog closes.
            If preview_pic.Image IsNot Nothing Then preview_pic.Image.Dispose()
            Me.AcceptButton = ok_button
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub background_layout_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles background_layout.SelectedIndexChanged
        ' An index of -1 means no selection; otherwise the same index picks the sample picture
        ' from bk_layouts.
        If background_layout.SelectedIndex <> -1 Then
            background_image.Image = bk_layouts.Images.Item(background_layout.SelectedIndex)
        End If
    End Sub

    Private Sub image_path_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles image_path.TextChanged
        ' Checking existence first means a half-typed path shows no error box on each keystroke.
        If IO.File.Exists(image_path.Text) = True Then
            preview_image()
        End If
    End Sub

    Private Sub browse_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles browse_button.Click
        If image_of.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Setting Text raises image_path_TextChanged, which previews an existing file, so
            ' preview_image runs again on the next line.
            image_path.Text = image_of.FileName
            preview_image()
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Copies the same values as OK, without the file check, and marks the settings as a
        ' preview before passing them to the main form.
        selected_rms.bk_layout = background_layout.SelectedIndex
        selected_rms.background_color = Label1.BackColor
        selected_rms.background_image_file_path = image_path.Text
        selected_rms.use_background_image = use_bk_image.Checked
        selected_rms.display_random_colors = random_colors_check.Checked
        selected_rms.random_color_frequency = random_colors_freq.Value
        selected_rms.is_testing_or_preview = True
        mainfrm.preview_reminder(selected_rms)
    End Sub

    Private Sub cancel_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancel_button.Click
        ' Releases the previewed file, as OK does.
        If preview_pic.Image IsNot Nothing Then preview_pic.Image.Dispose()
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub choose_background_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub random_colors_check_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles random_colors_check.CheckedChanged
        ' The frequency can only be edited while random colors are chosen.
        random_colors_freq.Enabled = random_colors_check.Checked
    End Sub

End Class
