<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class choose_background
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(choose_background))
        Me.image_of = New System.Windows.Forms.OpenFileDialog
        Me.ok_button = New System.Windows.Forms.Button
        Me.cancel_button = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.preview_pic = New System.Windows.Forms.PictureBox
        Me.use_bk_image = New System.Windows.Forms.CheckBox
        Me.image_path = New System.Windows.Forms.TextBox
        Me.browse_button = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.random_colors_freq = New System.Windows.Forms.NumericUpDown
        Me.random_colors_check = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.choose_color_button = New System.Windows.Forms.Button
        Me.cdiag = New System.Windows.Forms.ColorDialog
        Me.Button1 = New System.Windows.Forms.Button
        Me.bk_layouts = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.background_layout = New System.Windows.Forms.ComboBox
        Me.background_image = New System.Windows.Forms.PictureBox
        Me.GroupBox1.SuspendLayout()
        CType(Me.preview_pic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.random_colors_freq, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.background_image, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'image_of
        '
        Me.image_of.Filter = "Image files (*.jpg;*.bmp;*.gif;*.tiff;*.png;)|*.jpg;*.bmp;*.gif;*.tiff;*.png;|All F" & _
            "iles (*.*)|*.*"
        '
        'ok_button
        '
        Me.ok_button.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ok_button.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ok_button.Location = New System.Drawing.Point(340, 357)
        Me.ok_button.Name = "ok_button"
        Me.ok_button.Size = New System.Drawing.Size(60, 25)
        Me.ok_button.TabIndex = 3
        Me.ok_button.Text = "OK"
        Me.ok_button.UseVisualStyleBackColor = True
        '
        'cancel_button
        '
        Me.cancel_button.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cancel_button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cancel_button.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cancel_button.Location = New System.Drawing.Point(270, 357)
        Me.cancel_button.Name = "cancel_button"
        Me.cancel_button.Size = New System.Drawing.Size(60, 25)
        Me.cancel_button.TabIndex = 4
        Me.cancel_button.Text = "Cancel"
        Me.cancel_button.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.preview_pic)
        Me.GroupBox1.Controls.Add(Me.use_bk_image)
        Me.GroupBox1.Controls.Add(Me.image_path)
        Me.GroupBox1.Controls.Add(Me.browse_button)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(412, 216)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Background image"
        '
        'preview_pic
        '
        Me.preview_pic.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.preview_pic.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.preview_pic.Location = New System.Drawing.Point(10, 50)
        Me.preview_pic.Name = "preview_pic"
        Me.preview_pic.Size = New System.Drawing.Size(378, 133)
        Me.preview_pic.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.preview_pic.TabIndex = 12
        Me.preview_pic.TabStop = False
        '
        'use_bk_image
        '
        Me.use_bk_image.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.use_bk_image.AutoSize = True
        Me.use_bk_image.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.use_bk_image.Location = New System.Drawing.Point(10, 188)
        Me.use_bk_image.Name = "use_bk_image"
        Me.use_bk_image.Size = New System.Drawing.Size(273, 18)
        Me.use_bk_image.TabIndex = 11
        Me.use_bk_image.Text = "Use background image on top of background color"
        Me.use_bk_image.UseVisualStyleBackColor = True
        '
        'image_path
        '
        Me.image_path.AcceptsReturn = True
        Me.image_path.Location = New System.Drawing.Point(10, 20)
        Me.image_path.Name = "image_path"
        Me.image_path.Size = New System.Drawing.Size(290, 20)
        Me.image_path.TabIndex = 4
        '
        'browse_button
        '
        Me.browse_button.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.browse_button.Location = New System.Drawing.Point(305, 20)
        Me.browse_button.Name = "browse_button"
        Me.browse_button.Size = New System.Drawing.Size(75, 25)
        Me.browse_button.TabIndex = 3
        Me.browse_button.Text = "Browse..."
        Me.browse_button.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Label25)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Controls.Add(Me.random_colors_freq)
        Me.GroupBox2.Controls.Add(Me.random_colors_check)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.choose_color_button)
        Me.GroupBox2.Location = New System.Drawing.Point(20, 232)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(235, 115)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Background color"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(142, 77)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(63, 13)
        Me.Label25.TabIndex = 28
        Me.Label25.Text = "milliseconds"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(15, 78)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(61, 13)
        Me.Label24.TabIndex = 27
        Me.Label24.Text = "Flash every"
        '
        'random_colors_freq
        '
        Me.random_colors_freq.Location = New System.Drawing.Point(80, 75)
        Me.random_colors_freq.Maximum = New Decimal(New Integer() {65000, 0, 0, 0})
        Me.random_colors_freq.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.random_colors_freq.Name = "random_colors_freq"
        Me.random_colors_freq.Size = New System.Drawing.Size(56, 20)
        Me.random_colors_freq.TabIndex = 26
        Me.random_colors_freq.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'random_colors_check
        '
        Me.random_colors_check.AutoSize = True
        Me.random_colors_check.Location = New System.Drawing.Point(15, 55)
        Me.random_colors_check.Name = "random_colors_check"
        Me.random_colors_check.Size = New System.Drawing.Size(156, 17)
        Me.random_colors_check.TabIndex = 25
        Me.random_colors_check.Text = "Use Random colors instead"
        Me.random_colors_check.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(155, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 25)
        Me.Label1.TabIndex = 1
        '
        'choose_color_button
        '
        Me.choose_color_button.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.choose_color_button.Location = New System.Drawing.Point(10, 20)
        Me.choose_color_button.Name = "choose_color_button"
        Me.choose_color_button.Size = New System.Drawing.Size(140, 25)
        Me.choose_color_button.TabIndex = 0
        Me.choose_color_button.Text = "Choose color..."
        Me.choose_color_button.UseVisualStyleBackColor = True
        '
        'cdiag
        '
        Me.cdiag.AnyColor = True
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button1.Location = New System.Drawing.Point(185, 357)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 25)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "Preview"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'bk_layouts
        '
        Me.bk_layouts.ImageStream = CType(resources.GetObject("bk_layouts.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.bk_layouts.TransparentColor = System.Drawing.Color.Transparent
        Me.bk_layouts.Images.SetKeyName(0, "none.PNG")
        Me.bk_layouts.Images.SetKeyName(1, "tile.PNG")
        Me.bk_layouts.Images.SetKeyName(2, "center.PNG")
        Me.bk_layouts.Images.SetKeyName(3, "stretch.PNG")
        Me.bk_layouts.Images.SetKeyName(4, "zoom.PNG")
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.background_layout)
        Me.GroupBox3.Controls.Add(Me.background_image)
        Me.GroupBox3.Location = New System.Drawing.Point(265, 232)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(155, 115)
        Me.GroupBox3.TabIndex = 12
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Background image layout"
        '
        'background_layout
        '
        Me.background_layout.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.background_layout.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.background_layout.FormattingEnabled = True
        Me.background_layout.Items.AddRange(New Object() {"None", "Tile", "Center", "Stretch", "Zoom"})
        Me.background_layout.Location = New System.Drawing.Point(15, 90)
        Me.background_layout.Name = "background_layout"
        Me.background_layout.Size = New System.Drawing.Size(115, 21)
        Me.background_layout.TabIndex = 12
        '
        'background_image
        '
        Me.background_image.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.background_image.Location = New System.Drawing.Point(15, 25)
        Me.background_image.Name = "background_image"
        Me.background_image.Size = New System.Drawing.Size(75, 60)
        Me.background_image.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.background_image.TabIndex = 11
        Me.background_image.TabStop = False
        '
        'choose_background
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cancel_button
        Me.ClientSize = New System.Drawing.Size(429, 397)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.cancel_button)
        Me.Controls.Add(Me.ok_button)
        Me.Name = "choose_background"
        Me.Text = "Choose background"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.preview_pic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.random_colors_freq, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.background_image, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents image_of As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ok_button As System.Windows.Forms.Button
    Friend WithEvents cancel_button As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents image_path As System.Windows.Forms.TextBox
    Friend WithEvents browse_button As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents choose_color_button As System.Windows.Forms.Button
    Friend WithEvents cdiag As System.Windows.Forms.ColorDialog
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents use_bk_image As System.Windows.Forms.CheckBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents random_colors_freq As System.Windows.Forms.NumericUpDown
    Friend WithEvents random_colors_check As System.Windows.Forms.CheckBox
    Friend WithEvents bk_layouts As System.Windows.Forms.ImageList
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents background_layout As System.Windows.Forms.ComboBox
    Friend WithEvents background_image As System.Windows.Forms.PictureBox
    Friend WithEvents preview_pic As System.Windows.Forms.PictureBox
End Class
