<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormPointageT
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormPointageT))
        Me.DataGridViewTer = New System.Windows.Forms.DataGridView()
        Me.ButtonExport = New System.Windows.Forms.Button()
        CType(Me.DataGridViewTer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridViewTer
        '
        Me.DataGridViewTer.AllowUserToAddRows = False
        Me.DataGridViewTer.AllowUserToDeleteRows = False
        Me.DataGridViewTer.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridViewTer.Columns.Add("ColNomTer", "Transmitter name")
        Me.DataGridViewTer.Columns.Add("ColPlanT", "Frequency map")
        Me.DataGridViewTer.Columns.Add("ColM1Freq", "Frequency 1")
        Me.DataGridViewTer.Columns.Add("ColM1Canal", "Channel number 1")
        Me.DataGridViewTer.Columns.Add("ColM1Std", "Standard 1")
        Me.DataGridViewTer.Columns.Add("ColM1BW", "Bandwidth 1")
        Me.DataGridViewTer.Columns.Add("ColM2Freq", "Frequency 2")
        Me.DataGridViewTer.Columns.Add("ColM2Canal", "Channel number 2")
        Me.DataGridViewTer.Columns.Add("ColM2Std", "Standard 2")
        Me.DataGridViewTer.Columns.Add("ColM2BW", "Bandwidth 2")
        Me.DataGridViewTer.Columns.Add("ColM3Freq", "Frequency 3")
        Me.DataGridViewTer.Columns.Add("ColM3Canal", "Channel number 3")
        Me.DataGridViewTer.Columns.Add("ColM3Std", "Standard 3")
        Me.DataGridViewTer.Columns.Add("ColM3BW", "Bandwidth 3")
        Me.DataGridViewTer.Columns.Add("ColM4Freq", "Frequency 4")
        Me.DataGridViewTer.Columns.Add("ColM4Canal", "Channel number 4")
        Me.DataGridViewTer.Columns.Add("ColM4Std", "Standard 4")
        Me.DataGridViewTer.Columns.Add("ColM4BW", "Bandwidth 4")
        Me.DataGridViewTer.Location = New System.Drawing.Point(12, 12)
        Me.DataGridViewTer.Name = "DataGridViewTer"
        Me.DataGridViewTer.Size = New System.Drawing.Size(960, 400)
        Me.DataGridViewTer.TabIndex = 0
        '
        'ButtonExport
        '
        Me.ButtonExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonExport.Location = New System.Drawing.Point(860, 418)
        Me.ButtonExport.Name = "ButtonExport"
        Me.ButtonExport.Size = New System.Drawing.Size(112, 23)
        Me.ButtonExport.TabIndex = 1
        Me.ButtonExport.Text = "Export to USB"
        Me.ButtonExport.UseVisualStyleBackColor = True
        '
        'FormPointageT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 453)
        Me.Controls.Add(Me.ButtonExport)
        Me.Controls.Add(Me.DataGridViewTer)
        Me.Name = "FormPointageT"
        resources.ApplyResources(Me, "$this")
        CType(Me.DataGridViewTer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents DataGridViewTer As System.Windows.Forms.DataGridView
    Friend WithEvents ButtonExport As System.Windows.Forms.Button
End Class
