<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormMail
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
        Me.LabelFrom = New System.Windows.Forms.Label()
        Me.TextBoxFrom = New System.Windows.Forms.TextBox()
        Me.LabelTo = New System.Windows.Forms.Label()
        Me.TextBoxTo = New System.Windows.Forms.TextBox()
        Me.LabelSMTP = New System.Windows.Forms.Label()
        Me.TextBoxSMTP = New System.Windows.Forms.TextBox()
        Me.LabelObjet = New System.Windows.Forms.Label()
        Me.TextBoxObjet = New System.Windows.Forms.TextBox()
        Me.LabelMessage = New System.Windows.Forms.Label()
        Me.TextBoxMessage = New System.Windows.Forms.TextBox()
        Me.ButtonEnvoi = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LabelFrom
        '
        Me.LabelFrom.AutoSize = True
        Me.LabelFrom.Location = New System.Drawing.Point(12, 15)
        Me.LabelFrom.Name = "LabelFrom"
        Me.LabelFrom.Size = New System.Drawing.Size(27, 13)
        Me.LabelFrom.TabIndex = 0
        Me.LabelFrom.Text = "From"
        '
        'TextBoxFrom
        '
        Me.TextBoxFrom.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxFrom.Location = New System.Drawing.Point(90, 12)
        Me.TextBoxFrom.Name = "TextBoxFrom"
        Me.TextBoxFrom.Size = New System.Drawing.Size(382, 20)
        Me.TextBoxFrom.TabIndex = 1
        '
        'LabelTo
        '
        Me.LabelTo.AutoSize = True
        Me.LabelTo.Location = New System.Drawing.Point(12, 41)
        Me.LabelTo.Name = "LabelTo"
        Me.LabelTo.Size = New System.Drawing.Size(15, 13)
        Me.LabelTo.TabIndex = 2
        Me.LabelTo.Text = "To"
        '
        'TextBoxTo
        '
        Me.TextBoxTo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxTo.Location = New System.Drawing.Point(90, 38)
        Me.TextBoxTo.Name = "TextBoxTo"
        Me.TextBoxTo.Size = New System.Drawing.Size(382, 20)
        Me.TextBoxTo.TabIndex = 3
        '
        'LabelSMTP
        '
        Me.LabelSMTP.AutoSize = True
        Me.LabelSMTP.Location = New System.Drawing.Point(12, 67)
        Me.LabelSMTP.Name = "LabelSMTP"
        Me.LabelSMTP.Size = New System.Drawing.Size(69, 13)
        Me.LabelSMTP.TabIndex = 4
        Me.LabelSMTP.Text = "SMTP server"
        '
        'TextBoxSMTP
        '
        Me.TextBoxSMTP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxSMTP.Location = New System.Drawing.Point(90, 64)
        Me.TextBoxSMTP.Name = "TextBoxSMTP"
        Me.TextBoxSMTP.Size = New System.Drawing.Size(382, 20)
        Me.TextBoxSMTP.TabIndex = 5
        '
        'LabelObjet
        '
        Me.LabelObjet.AutoSize = True
        Me.LabelObjet.Location = New System.Drawing.Point(12, 93)
        Me.LabelObjet.Name = "LabelObjet"
        Me.LabelObjet.Size = New System.Drawing.Size(45, 13)
        Me.LabelObjet.TabIndex = 6
        Me.LabelObjet.Text = "Subject"
        '
        'TextBoxObjet
        '
        Me.TextBoxObjet.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxObjet.Location = New System.Drawing.Point(90, 90)
        Me.TextBoxObjet.Name = "TextBoxObjet"
        Me.TextBoxObjet.Size = New System.Drawing.Size(382, 20)
        Me.TextBoxObjet.TabIndex = 7
        '
        'LabelMessage
        '
        Me.LabelMessage.AutoSize = True
        Me.LabelMessage.Location = New System.Drawing.Point(12, 119)
        Me.LabelMessage.Name = "LabelMessage"
        Me.LabelMessage.Size = New System.Drawing.Size(45, 13)
        Me.LabelMessage.TabIndex = 8
        Me.LabelMessage.Text = "Message"
        '
        'TextBoxMessage
        '
        Me.TextBoxMessage.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxMessage.Location = New System.Drawing.Point(90, 116)
        Me.TextBoxMessage.Multiline = True
        Me.TextBoxMessage.Name = "TextBoxMessage"
        Me.TextBoxMessage.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxMessage.Size = New System.Drawing.Size(382, 200)
        Me.TextBoxMessage.TabIndex = 9
        '
        'ButtonEnvoi
        '
        Me.ButtonEnvoi.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonEnvoi.Location = New System.Drawing.Point(397, 322)
        Me.ButtonEnvoi.Name = "ButtonEnvoi"
        Me.ButtonEnvoi.Size = New System.Drawing.Size(75, 23)
        Me.ButtonEnvoi.TabIndex = 10
        Me.ButtonEnvoi.Text = "Send"
        Me.ButtonEnvoi.UseVisualStyleBackColor = True
        '
        'FormMail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 357)
        Me.Controls.Add(Me.ButtonEnvoi)
        Me.Controls.Add(Me.TextBoxFrom)
        Me.Controls.Add(Me.LabelFrom)
        Me.Controls.Add(Me.TextBoxTo)
        Me.Controls.Add(Me.LabelTo)
        Me.Controls.Add(Me.TextBoxSMTP)
        Me.Controls.Add(Me.LabelSMTP)
        Me.Controls.Add(Me.TextBoxObjet)
        Me.Controls.Add(Me.LabelObjet)
        Me.Controls.Add(Me.TextBoxMessage)
        Me.Controls.Add(Me.LabelMessage)
        Me.Name = "FormMail"
        Me.Text = "Mail"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LabelFrom As System.Windows.Forms.Label
    Friend WithEvents TextBoxFrom As System.Windows.Forms.TextBox
    Friend WithEvents LabelTo As System.Windows.Forms.Label
    Friend WithEvents TextBoxTo As System.Windows.Forms.TextBox
    Friend WithEvents LabelSMTP As System.Windows.Forms.Label
    Friend WithEvents TextBoxSMTP As System.Windows.Forms.TextBox
    Friend WithEvents LabelObjet As System.Windows.Forms.Label
    Friend WithEvents TextBoxObjet As System.Windows.Forms.TextBox
    Friend WithEvents LabelMessage As System.Windows.Forms.Label
    Friend WithEvents TextBoxMessage As System.Windows.Forms.TextBox
    Friend WithEvents ButtonEnvoi As System.Windows.Forms.Button
End Class
