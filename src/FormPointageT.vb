Public Class FormPointageT

    Public Sub New()
        InitializeComponent()
        ' The rows exist from the start: saving reads them even when this window was never shown.
        EffaceTer()
    End Sub

    ''' <summary>
    ''' Rebuilds the transmitter table with its 10 empty rows, the count that EcritCSVTer writes.
    ''' </summary>
    Public Sub EffaceTer()
        DataGridViewTer.Rows.Clear()
        DataGridViewTer.Rows.Add(10)
    End Sub

    Private Sub FormPointageT_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        MakeToolTipTer()
    End Sub

    Private Sub ButtonExport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonExport.Click
        ExportUSBTer()
    End Sub

    ''' <summary>
    ''' Closing only hides the window, as LitCSV does, so that its rows stay for the next save.
    ''' </summary>
    Private Sub FormPointageT_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Hide()
        End If
    End Sub

End Class
