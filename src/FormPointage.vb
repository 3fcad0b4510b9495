Public Class FormPointage

    Public Sub New()
        InitializeComponent()
        ' The 32 rows that EcritCSVSat writes exist from the start, even when this window was never shown.
        DataGridViewSat.Rows.Add(32)
    End Sub

    Private Sub FormPointage_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        MakeToolTipSat()
    End Sub

    Private Sub ButtonExport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonExport.Click
        ExportUSBSat()
    End Sub

    ''' <summary>
    ''' Closing only hides the window, as LitCSV does, so that its rows stay for the next save.
    ''' </summary>
    Private Sub FormPointage_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Hide()
        End If
    End Sub

End Class
