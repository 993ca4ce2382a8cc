<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form))
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.ProgressBar = New System.Windows.Forms.ProgressBar
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.P3cancel = New System.Windows.Forms.Button
        Me.P3install = New System.Windows.Forms.Button
        Me.P3back = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.P2notaccept = New System.Windows.Forms.RadioButton
        Me.P2accept = New System.Windows.Forms.RadioButton
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox
        Me.P2cancel = New System.Windows.Forms.Button
        Me.P2next = New System.Windows.Forms.Button
        Me.P2back = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.P1cancel = New System.Windows.Forms.Button
        Me.P1next = New System.Windows.Forms.Button
        Me.P1back = New System.Windows.Forms.Button
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerReportsProgress = True
        '
        'Panel4
        '
        Me.Panel4.BackgroundImage = My.Resources.Resources.p_progress
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Controls.Add(Me.ProgressBar)
        Me.Panel4.Enabled = False
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(505, 354)
        Me.Panel4.TabIndex = 3
        Me.Panel4.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoEllipsis = True
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(235, 166)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(257, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Please wait while downloading required files"
        '
        'ProgressBar
        '
        Me.ProgressBar.Enabled = False
        Me.ProgressBar.Location = New System.Drawing.Point(238, 219)
        Me.ProgressBar.MarqueeAnimationSpeed = 50
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.Size = New System.Drawing.Size(254, 10)
        Me.ProgressBar.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.ProgressBar.TabIndex = 2
        '
        'Panel3
        '
        Me.Panel3.BackgroundImage = My.Resources.Resources.p_install
        Me.Panel3.Controls.Add(Me.P3cancel)
        Me.Panel3.Controls.Add(Me.P3install)
        Me.Panel3.Controls.Add(Me.P3back)
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(505, 354)
        Me.Panel3.TabIndex = 2
        Me.Panel3.Visible = False
        '
        'P3cancel
        '
        Me.P3cancel.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.P3cancel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.P3cancel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.P3cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.P3cancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.P3cancel.Location = New System.Drawing.Point(401, 323)
        Me.P3cancel.Name = "P3cancel"
        Me.P3cancel.Size = New System.Drawing.Size(90, 25)
        Me.P3cancel.TabIndex = 11
        Me.P3cancel.Text = "Cancel"
        Me.P3cancel.UseVisualStyleBackColor = True
        '
        'P3install
        '
        Me.P3install.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.P3install.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.P3install.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.P3install.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.P3install.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.P3install.Location = New System.Drawing.Point(305, 323)
        Me.P3install.Name = "P3install"
        Me.P3install.Size = New System.Drawing.Size(90, 25)
        Me.P3install.TabIndex = 10
        Me.P3install.Text = "Install"
        Me.P3install.UseVisualStyleBackColor = True
        '
        'P3back
        '
        Me.P3back.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.P3back.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.P3back.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.P3back.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.P3back.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.P3back.Location = New System.Drawing.Point(213, 323)
        Me.P3back.Name = "P3back"
        Me.P3back.Size = New System.Drawing.Size(90, 25)
        Me.P3back.TabIndex = 9
        Me.P3back.Text = "< Back"
        Me.P3back.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BackgroundImage = My.Resources.Resources.p_agreement
        Me.Panel2.Controls.Add(Me.P2notaccept)
        Me.Panel2.Controls.Add(Me.P2accept)
        Me.Panel2.Controls.Add(Me.RichTextBox1)
        Me.Panel2.Controls.Add(Me.P2cancel)
        Me.Panel2.Controls.Add(Me.P2next)
        Me.Panel2.Controls.Add(Me.P2back)
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(505, 354)
        Me.Panel2.TabIndex = 1
        Me.Panel2.Visible = False
        '
        'P2notaccept
        '
        Me.P2notaccept.AutoSize = True
        Me.P2notaccept.Checked = True
        Me.P2notaccept.Location = New System.Drawing.Point(13, 277)
        Me.P2notaccept.Name = "P2notaccept"
        Me.P2notaccept.Size = New System.Drawing.Size(14, 13)
        Me.P2notaccept.TabIndex = 11
        Me.P2notaccept.TabStop = True
        Me.P2notaccept.UseVisualStyleBackColor = True
        '
        'P2accept
        '
        Me.P2accept.AutoSize = True
        Me.P2accept.Location = New System.Drawing.Point(13, 258)
        Me.P2accept.Name = "P2accept"
        Me.P2accept.Size = New System.Drawing.Size(14, 13)
        Me.P2accept.TabIndex = 10
        Me.P2accept.UseVisualStyleBackColor = True
        '
        'RichTextBox1
        '
        Me.RichTextBox1.AutoWordSelection = True
        Me.RichTextBox1.Location = New System.Drawing.Point(13, 104)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(481, 148)
        Me.RichTextBox1.TabIndex = 9
        Me.RichTextBox1.Text = resources.GetString("RichTextBox1.Text")
        '
        'P2cancel
        '
        Me.P2cancel.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.P2cancel.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.P2cancel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.P2cancel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.P2cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.P2cancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.P2cancel.Location = New System.Drawing.Point(401, 323)
        Me.P2cancel.Name = "P2cancel"
        Me.P2cancel.Size = New System.Drawing.Size(90, 25)
        Me.P2cancel.TabIndex = 8
        Me.P2cancel.Text = "Cancel"
        Me.P2cancel.UseVisualStyleBackColor = True
        '
        'P2next
        '
        Me.P2next.Enabled = False
        Me.P2next.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.P2next.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.P2next.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.P2next.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.P2next.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.P2next.Location = New System.Drawing.Point(305, 323)
        Me.P2next.Name = "P2next"
        Me.P2next.Size = New System.Drawing.Size(90, 25)
        Me.P2next.TabIndex = 7
        Me.P2next.Text = "Next >"
        Me.P2next.UseVisualStyleBackColor = True
        '
        'P2back
        '
        Me.P2back.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.P2back.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.P2back.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.P2back.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.P2back.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.P2back.Location = New System.Drawing.Point(213, 323)
        Me.P2back.Name = "P2back"
        Me.P2back.Size = New System.Drawing.Size(90, 25)
        Me.P2back.TabIndex = 6
        Me.P2back.Text = "< Back"
        Me.P2back.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackgroundImage = My.Resources.Resources.p_Welcome
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel1.CausesValidation = False
        Me.Panel1.Controls.Add(Me.P1cancel)
        Me.Panel1.Controls.Add(Me.P1next)
        Me.Panel1.Controls.Add(Me.P1back)
        Me.Panel1.ForeColor = System.Drawing.Color.Black
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(505, 354)
        Me.Panel1.TabIndex = 0
        '
        'P1cancel
        '
        Me.P1cancel.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.P1cancel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.P1cancel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.P1cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.P1cancel.Location = New System.Drawing.Point(401, 323)
        Me.P1cancel.Name = "P1cancel"
        Me.P1cancel.Size = New System.Drawing.Size(90, 25)
        Me.P1cancel.TabIndex = 5
        Me.P1cancel.Text = "Cancel"
        Me.P1cancel.UseVisualStyleBackColor = True
        '
        'P1next
        '
        Me.P1next.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.P1next.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.P1next.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.P1next.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.P1next.Location = New System.Drawing.Point(305, 323)
        Me.P1next.Name = "P1next"
        Me.P1next.Size = New System.Drawing.Size(90, 25)
        Me.P1next.TabIndex = 4
        Me.P1next.Text = "Next >"
        Me.P1next.UseMnemonic = False
        Me.P1next.UseVisualStyleBackColor = True
        '
        'P1back
        '
        Me.P1back.Enabled = False
        Me.P1back.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.P1back.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.P1back.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.P1back.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.P1back.Location = New System.Drawing.Point(213, 323)
        Me.P1back.Name = "P1back"
        Me.P1back.Size = New System.Drawing.Size(90, 25)
        Me.P1back.TabIndex = 3
        Me.P1back.Text = "< Back"
        Me.P1back.UseVisualStyleBackColor = True
        '
        'Form
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoValidate = System.Windows.Forms.AutoValidate.Disable
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(501, 351)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Form"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Setup - Evvofen"
        Me.TransparencyKey = System.Drawing.Color.Gray
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents P1cancel As System.Windows.Forms.Button
    Friend WithEvents P1next As System.Windows.Forms.Button
    Friend WithEvents P1back As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents P2cancel As System.Windows.Forms.Button
    Friend WithEvents P2next As System.Windows.Forms.Button
    Friend WithEvents P2back As System.Windows.Forms.Button
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents P2notaccept As System.Windows.Forms.RadioButton
    Friend WithEvents P2accept As System.Windows.Forms.RadioButton
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents P3cancel As System.Windows.Forms.Button
    Friend WithEvents P3install As System.Windows.Forms.Button
    Friend WithEvents P3back As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Public WithEvents ProgressBar As System.Windows.Forms.ProgressBar
    Public WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents Label1 As System.Windows.Forms.Label

End Class
