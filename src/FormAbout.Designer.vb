<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormAbout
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormAbout))
        Me.PictureBoxTileMixerLogo = New System.Windows.Forms.PictureBox()
        Me.TextBoxConsole = New System.Windows.Forms.TextBox()
        Me.GroupBoxLanguage = New System.Windows.Forms.GroupBox()
        Me.RadioButtonCustomLanguage = New System.Windows.Forms.RadioButton()
        Me.RadioButtonEnglish = New System.Windows.Forms.RadioButton()
        Me.RadioButtonGreek = New System.Windows.Forms.RadioButton()
        Me.ButtonExit = New System.Windows.Forms.Button()
        Me.LinkLabelTorreLor = New System.Windows.Forms.LinkLabel()
        Me.LinkLabelMAMEGr = New System.Windows.Forms.LinkLabel()
        Me.ToolTipAbout = New System.Windows.Forms.ToolTip(Me.components)
        Me.TimerAbout = New System.Windows.Forms.Timer(Me.components)
        CType(Me.PictureBoxTileMixerLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxLanguage.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBoxTileMixerLogo
        '
        Me.PictureBoxTileMixerLogo.Image = CType(resources.GetObject("PictureBoxTileMixerLogo.Image"), System.Drawing.Image)
        Me.PictureBoxTileMixerLogo.Location = New System.Drawing.Point(12, -12)
        Me.PictureBoxTileMixerLogo.Name = "PictureBoxTileMixerLogo"
        Me.PictureBoxTileMixerLogo.Size = New System.Drawing.Size(352, 94)
        Me.PictureBoxTileMixerLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBoxTileMixerLogo.TabIndex = 1
        Me.PictureBoxTileMixerLogo.TabStop = False
        '
        'TextBoxConsole
        '
        Me.TextBoxConsole.BackColor = System.Drawing.Color.Black
        Me.TextBoxConsole.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBoxConsole.Font = New System.Drawing.Font("Lucida Console", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.TextBoxConsole.ForeColor = System.Drawing.Color.Lime
        Me.TextBoxConsole.HideSelection = False
        Me.TextBoxConsole.Location = New System.Drawing.Point(12, 69)
        Me.TextBoxConsole.Multiline = True
        Me.TextBoxConsole.Name = "TextBoxConsole"
        Me.TextBoxConsole.ReadOnly = True
        Me.TextBoxConsole.ShortcutsEnabled = False
        Me.TextBoxConsole.Size = New System.Drawing.Size(352, 165)
        Me.TextBoxConsole.TabIndex = 0
        '
        'GroupBoxLanguage
        '
        Me.GroupBoxLanguage.Controls.Add(Me.RadioButtonCustomLanguage)
        Me.GroupBoxLanguage.Controls.Add(Me.RadioButtonEnglish)
        Me.GroupBoxLanguage.Controls.Add(Me.RadioButtonGreek)
        Me.GroupBoxLanguage.ForeColor = System.Drawing.Color.White
        Me.GroupBoxLanguage.Location = New System.Drawing.Point(12, 235)
        Me.GroupBoxLanguage.Name = "GroupBoxLanguage"
        Me.GroupBoxLanguage.Size = New System.Drawing.Size(160, 51)
        Me.GroupBoxLanguage.TabIndex = 1
        Me.GroupBoxLanguage.TabStop = False
        Me.GroupBoxLanguage.Text = "Language"
        '
        'RadioButtonCustomLanguage
        '
        Me.RadioButtonCustomLanguage.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButtonCustomLanguage.Checked = True
        Me.RadioButtonCustomLanguage.Location = New System.Drawing.Point(101, 15)
        Me.RadioButtonCustomLanguage.Name = "RadioButtonCustomLanguage"
        Me.RadioButtonCustomLanguage.Size = New System.Drawing.Size(48, 28)
        Me.RadioButtonCustomLanguage.TabIndex = 2
        Me.RadioButtonCustomLanguage.TabStop = True
        Me.RadioButtonCustomLanguage.UseVisualStyleBackColor = True
        '
        'RadioButtonEnglish
        '
        Me.RadioButtonEnglish.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButtonEnglish.Checked = True
        Me.RadioButtonEnglish.Image = CType(resources.GetObject("RadioButtonEnglish.Image"), System.Drawing.Image)
        Me.RadioButtonEnglish.Location = New System.Drawing.Point(55, 15)
        Me.RadioButtonEnglish.Name = "RadioButtonEnglish"
        Me.RadioButtonEnglish.Size = New System.Drawing.Size(48, 28)
        Me.RadioButtonEnglish.TabIndex = 1
        Me.RadioButtonEnglish.TabStop = True
        Me.RadioButtonEnglish.UseVisualStyleBackColor = True
        '
        'RadioButtonGreek
        '
        Me.RadioButtonGreek.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButtonGreek.Image = CType(resources.GetObject("RadioButtonGreek.Image"), System.Drawing.Image)
        Me.RadioButtonGreek.Location = New System.Drawing.Point(9, 15)
        Me.RadioButtonGreek.Name = "RadioButtonGreek"
        Me.RadioButtonGreek.Size = New System.Drawing.Size(48, 28)
        Me.RadioButtonGreek.TabIndex = 0
        Me.RadioButtonGreek.UseVisualStyleBackColor = True
        '
        'ButtonExit
        '
        Me.ButtonExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonExit.Image = CType(resources.GetObject("ButtonExit.Image"), System.Drawing.Image)
        Me.ButtonExit.Location = New System.Drawing.Point(305, 241)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(59, 46)
        Me.ButtonExit.TabIndex = 4
        Me.ButtonExit.UseVisualStyleBackColor = True
        '
        'LinkLabelTorreLor
        '
        Me.LinkLabelTorreLor.AutoSize = True
        Me.LinkLabelTorreLor.ForeColor = System.Drawing.Color.White
        Me.LinkLabelTorreLor.LinkColor = System.Drawing.Color.White
        Me.LinkLabelTorreLor.Location = New System.Drawing.Point(186, 247)
        Me.LinkLabelTorreLor.Name = "LinkLabelTorreLor"
        Me.LinkLabelTorreLor.Size = New System.Drawing.Size(101, 13)
        Me.LinkLabelTorreLor.TabIndex = 2
        Me.LinkLabelTorreLor.TabStop = True
        Me.LinkLabelTorreLor.Text = "www.arcadecrew.example"
        '
        'LinkLabelMAMEGr
        '
        Me.LinkLabelMAMEGr.AutoSize = True
        Me.LinkLabelMAMEGr.ForeColor = System.Drawing.Color.White
        Me.LinkLabelMAMEGr.LinkColor = System.Drawing.Color.White
        Me.LinkLabelMAMEGr.Location = New System.Drawing.Point(186, 267)
        Me.LinkLabelMAMEGr.Name = "LinkLabelMAMEGr"
        Me.LinkLabelMAMEGr.Size = New System.Drawing.Size(74, 13)
        Me.LinkLabelMAMEGr.TabIndex = 3
        Me.LinkLabelMAMEGr.TabStop = True
        Me.LinkLabelMAMEGr.Text = "www.mame.gr"
        '
        'TimerAbout
        '
        Me.TimerAbout.Interval = 70
        '
        'FormAbout
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Blue
        Me.CancelButton = Me.ButtonExit
        Me.ClientSize = New System.Drawing.Size(377, 298)
        Me.Controls.Add(Me.LinkLabelMAMEGr)
        Me.Controls.Add(Me.LinkLabelTorreLor)
        Me.Controls.Add(Me.ButtonExit)
        Me.Controls.Add(Me.GroupBoxLanguage)
        Me.Controls.Add(Me.TextBoxConsole)
        Me.Controls.Add(Me.PictureBoxTileMixerLogo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FormAbout"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        CType(Me.PictureBoxTileMixerLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxLanguage.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PictureBoxTileMixerLogo As System.Windows.Forms.PictureBox
    Friend WithEvents TextBoxConsole As System.Windows.Forms.TextBox
    Friend WithEvents GroupBoxLanguage As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonGreek As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonEnglish As System.Windows.Forms.RadioButton
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
    Friend WithEvents LinkLabelTorreLor As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabelMAMEGr As System.Windows.Forms.LinkLabel
    Friend WithEvents ToolTipAbout As System.Windows.Forms.ToolTip
    Friend WithEvents TimerAbout As System.Windows.Forms.Timer
    Friend WithEvents RadioButtonCustomLanguage As System.Windows.Forms.RadioButton
End Class
