<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormMsgBox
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormMsgBox))
        Me.PictureBoxIcon = New System.Windows.Forms.PictureBox()
        Me.PictureBoxError = New System.Windows.Forms.PictureBox()
        Me.PictureBoxQuestion = New System.Windows.Forms.PictureBox()
        Me.PictureBoxInfo = New System.Windows.Forms.PictureBox()
        Me.PictureBoxWarning = New System.Windows.Forms.PictureBox()
        Me.Message = New System.Windows.Forms.Label()
        Me.ButtonCancel = New System.Windows.Forms.Button()
        Me.ButtonNo = New System.Windows.Forms.Button()
        Me.ButtonYes = New System.Windows.Forms.Button()
        Me.ButtonOK = New System.Windows.Forms.Button()
        Me.TimerFocus = New System.Windows.Forms.Timer(Me.components)
        CType(Me.PictureBoxIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxError, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxQuestion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxWarning, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBoxIcon
        '
        Me.PictureBoxIcon.BackColor = System.Drawing.Color.Transparent
        Me.PictureBoxIcon.Location = New System.Drawing.Point(12, 12)
        Me.PictureBoxIcon.Name = "PictureBoxIcon"
        Me.PictureBoxIcon.Size = New System.Drawing.Size(40, 40)
        Me.PictureBoxIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxIcon.TabIndex = 36
        Me.PictureBoxIcon.TabStop = False
        '
        'PictureBoxError
        '
        Me.PictureBoxError.BackColor = System.Drawing.Color.Transparent
        Me.PictureBoxError.Image = CType(resources.GetObject("PictureBoxError.Image"), System.Drawing.Image)
        Me.PictureBoxError.Location = New System.Drawing.Point(150, 192)
        Me.PictureBoxError.Name = "PictureBoxError"
        Me.PictureBoxError.Size = New System.Drawing.Size(40, 40)
        Me.PictureBoxError.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxError.TabIndex = 35
        Me.PictureBoxError.TabStop = False
        Me.PictureBoxError.Visible = False
        '
        'PictureBoxQuestion
        '
        Me.PictureBoxQuestion.BackColor = System.Drawing.Color.Transparent
        Me.PictureBoxQuestion.Image = CType(resources.GetObject("PictureBoxQuestion.Image"), System.Drawing.Image)
        Me.PictureBoxQuestion.Location = New System.Drawing.Point(58, 192)
        Me.PictureBoxQuestion.Name = "PictureBoxQuestion"
        Me.PictureBoxQuestion.Size = New System.Drawing.Size(40, 40)
        Me.PictureBoxQuestion.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxQuestion.TabIndex = 34
        Me.PictureBoxQuestion.TabStop = False
        Me.PictureBoxQuestion.Visible = False
        '
        'PictureBoxInfo
        '
        Me.PictureBoxInfo.BackColor = System.Drawing.Color.Transparent
        Me.PictureBoxInfo.Image = CType(resources.GetObject("PictureBoxInfo.Image"), System.Drawing.Image)
        Me.PictureBoxInfo.Location = New System.Drawing.Point(12, 192)
        Me.PictureBoxInfo.Name = "PictureBoxInfo"
        Me.PictureBoxInfo.Size = New System.Drawing.Size(40, 40)
        Me.PictureBoxInfo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxInfo.TabIndex = 33
        Me.PictureBoxInfo.TabStop = False
        Me.PictureBoxInfo.Visible = False
        '
        'PictureBoxWarning
        '
        Me.PictureBoxWarning.BackColor = System.Drawing.Color.Transparent
        Me.PictureBoxWarning.Image = CType(resources.GetObject("PictureBoxWarning.Image"), System.Drawing.Image)
        Me.PictureBoxWarning.Location = New System.Drawing.Point(104, 192)
        Me.PictureBoxWarning.Name = "PictureBoxWarning"
        Me.PictureBoxWarning.Size = New System.Drawing.Size(40, 40)
        Me.PictureBoxWarning.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxWarning.TabIndex = 32
        Me.PictureBoxWarning.TabStop = False
        Me.PictureBoxWarning.Visible = False
        '
        'Message
        '
        Me.Message.AutoSize = True
        Me.Message.BackColor = System.Drawing.Color.Transparent
        Me.Message.Location = New System.Drawing.Point(68, 26)
        Me.Message.MaximumSize = New System.Drawing.Size(260, 0)
        Me.Message.Name = "Message"
        Me.Message.Size = New System.Drawing.Size(50, 13)
        Me.Message.TabIndex = 27
        Me.Message.Text = "Message"
        '
        'ButtonCancel
        '
        Me.ButtonCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonCancel.Location = New System.Drawing.Point(255, 238)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(75, 24)
        Me.ButtonCancel.TabIndex = 31
        Me.ButtonCancel.Text = "Άκυρο"
        Me.ButtonCancel.UseVisualStyleBackColor = True
        '
        'ButtonNo
        '
        Me.ButtonNo.Location = New System.Drawing.Point(174, 238)
        Me.ButtonNo.Name = "ButtonNo"
        Me.ButtonNo.Size = New System.Drawing.Size(75, 24)
        Me.ButtonNo.TabIndex = 30
        Me.ButtonNo.Text = "Όχι"
        Me.ButtonNo.UseVisualStyleBackColor = True
        '
        'ButtonYes
        '
        Me.ButtonYes.Location = New System.Drawing.Point(93, 238)
        Me.ButtonYes.Name = "ButtonYes"
        Me.ButtonYes.Size = New System.Drawing.Size(75, 24)
        Me.ButtonYes.TabIndex = 29
        Me.ButtonYes.Text = "Ναι"
        Me.ButtonYes.UseVisualStyleBackColor = True
        '
        'ButtonOK
        '
        Me.ButtonOK.Location = New System.Drawing.Point(12, 238)
        Me.ButtonOK.Name = "ButtonOK"
        Me.ButtonOK.Size = New System.Drawing.Size(75, 24)
        Me.ButtonOK.TabIndex = 28
        Me.ButtonOK.Text = "OK"
        Me.ButtonOK.UseVisualStyleBackColor = True
        '
        'TimerFocus
        '
        Me.TimerFocus.Interval = 1000
        '
        'FormMsgBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ButtonCancel
        Me.ClientSize = New System.Drawing.Size(340, 270)
        Me.Controls.Add(Me.PictureBoxIcon)
        Me.Controls.Add(Me.PictureBoxError)
        Me.Controls.Add(Me.PictureBoxQuestion)
        Me.Controls.Add(Me.PictureBoxInfo)
        Me.Controls.Add(Me.PictureBoxWarning)
        Me.Controls.Add(Me.Message)
        Me.Controls.Add(Me.ButtonCancel)
        Me.Controls.Add(Me.ButtonNo)
        Me.Controls.Add(Me.ButtonYes)
        Me.Controls.Add(Me.ButtonOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormMsgBox"
        Me.ShowIcon = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.PictureBoxIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxError, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxQuestion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxWarning, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBoxIcon As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxError As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxQuestion As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxInfo As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxWarning As System.Windows.Forms.PictureBox
    Friend WithEvents Message As System.Windows.Forms.Label
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents ButtonNo As System.Windows.Forms.Button
    Friend WithEvents ButtonYes As System.Windows.Forms.Button
    Friend WithEvents ButtonOK As System.Windows.Forms.Button
    Friend WithEvents TimerFocus As System.Windows.Forms.Timer
End Class
