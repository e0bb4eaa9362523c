Partial Class reminder_form
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Public WithEvents flash_colors_tmr As System.Windows.Forms.Timer
    Friend WithEvents snoozen_button As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.flash_colors_tmr = New System.Windows.Forms.Timer(Me.components)
        Me.snoozen_button = New System.Windows.Forms.Button()
        Me.bk = New System.Windows.Forms.Panel()
        Me.stop_backup_alarm = New System.Windows.Forms.Button()
        Me.update_time = New System.Windows.Forms.Timer(Me.components)
        Me.bk.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, -5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(705, 295)
        Me.Label1.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(0, 373)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(708, 40)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Close Reminder and Stop Speaking (No Snooze)"
        '
        'flash_colors_tmr
        '
        Me.flash_colors_tmr.Interval = 1
        '
        'snoozen_button
        '
        Me.snoozen_button.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.snoozen_button.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.snoozen_button.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.snoozen_button.Location = New System.Drawing.Point(0, 333)
        Me.snoozen_button.Name = "snoozen_button"
        Me.snoozen_button.Size = New System.Drawing.Size(708, 40)
        Me.snoozen_button.TabIndex = 2
        Me.snoozen_button.Text = "Snooze (Any key but O + Escape)"
        '
        'bk
        '
        Me.bk.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bk.Controls.Add(Me.Label1)
        Me.bk.Location = New System.Drawing.Point(0, 5)
        Me.bk.Name = "bk"
        Me.bk.Size = New System.Drawing.Size(710, 290)
        Me.bk.TabIndex = 3
        '
        'stop_backup_alarm
        '
        Me.stop_backup_alarm.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.stop_backup_alarm.BackColor = System.Drawing.Color.Red
        Me.stop_backup_alarm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.stop_backup_alarm.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.stop_backup_alarm.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stop_backup_alarm.Location = New System.Drawing.Point(0, 293)
        Me.stop_backup_alarm.Name = "stop_backup_alarm"
        Me.stop_backup_alarm.Size = New System.Drawing.Size(708, 40)
        Me.stop_backup_alarm.TabIndex = 4
        Me.stop_backup_alarm.Text = "Stop Backup Alarm From Playing"
        Me.stop_backup_alarm.UseVisualStyleBackColor = False
        '
        'update_time
        '
        Me.update_time.Interval = 1000
        '
        'reminder_form
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(708, 413)
        Me.ControlBox = False
        Me.Controls.Add(Me.stop_backup_alarm)
        Me.Controls.Add(Me.snoozen_button)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.bk)
        Me.Name = "reminder_form"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Reminder"
        Me.TopMost = True
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.bk.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Public WithEvents bk As System.Windows.Forms.Panel
    Friend WithEvents stop_backup_alarm As System.Windows.Forms.Button
    Friend WithEvents update_time As System.Windows.Forms.Timer
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
