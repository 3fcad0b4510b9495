<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormPointage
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormPointage))
        Me.DataGridViewSat = New System.Windows.Forms.DataGridView()
        Me.ButtonExport = New System.Windows.Forms.Button()
        CType(Me.DataGridViewSat, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridViewSat
        '
        Me.DataGridViewSat.AllowUserToAddRows = False
        Me.DataGridViewSat.AllowUserToDeleteRows = False
        Me.DataGridViewSat.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridViewSat.Columns.Add("ColNomSat", "Satellite name")
        Me.DataGridViewSat.Columns.Add("ColPos", "Orbital position")
        Me.DataGridViewSat.Columns.Add("ColOrientation", "Orientation")
        Me.DataGridViewSat.Columns.Add("ColT1Freq", "Frequency 1")
        Me.DataGridViewSat.Columns.Add("ColT1Pol", "Polarization 1")
        Me.DataGridViewSat.Columns.Add("ColT1Std", "Standard 1")
        Me.DataGridViewSat.Columns.Add("ColT1SR", "Symbol rate 1")
        Me.DataGridViewSat.Columns.Add("ColT2Freq", "Frequency 2")
        Me.DataGridViewSat.Columns.Add("ColT2Pol", "Polarization 2")
        Me.DataGridViewSat.Columns.Add("ColT2Std", "Standard 2")
        Me.DataGridViewSat.Columns.Add("ColT2SR", "Symbol rate 2")
        Me.DataGridViewSat.Columns.Add("ColT3Freq", "Frequency 3")
        Me.DataGridViewSat.Columns.Add("ColT3Pol", "Polarization 3")
        Me.DataGridViewSat.Columns.Add("ColT3Std", "Standard 3")
        Me.DataGridViewSat.Columns.Add("ColT3SR", "Symbol rate 3")
        Me.DataGridViewSat.Columns.Add("ColT4Freq", "Frequency 4")
        Me.DataGridViewSat.Columns.Add("ColT4Pol", "Polarization 4")
        Me.DataGridViewSat.Columns.Add("ColT4Std", "Standard 4")
        Me.DataGridViewSat.Columns.Add("ColT4SR", "Symbol rate 4")
        Me.DataGridViewSat.Location = New System.Drawing.Point(12, 12)
        Me.DataGridViewSat.Name = "DataGridViewSat"
        Me.DataGridViewSat.Size = New System.Drawing.Size(960, 400)
        Me.DataGridViewSat.TabIndex = 0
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
        'FormPointage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 453)
        Me.Controls.Add(Me.ButtonExport)
        Me.Controls.Add(Me.DataGridViewSat)
        Me.Name = "FormPointage"
        resources.ApplyResources(Me, "$this")
        CType(Me.DataGridViewSat, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents DataGridViewSat As System.Windows.Forms.DataGridView
    Friend WithEvents ButtonExport As System.Windows.Forms.Button
End Class
