Imports System.IO

Public Class USBTests

    <Fact>
    Public Sub SansCleLExportDemandeUneCleEtAnnulerNeChangeRien()
        Dim fenetre As FormMain = Demarre()
        fenetre.DataGridViewProg.Item(cColNomProg, 0).Value = "TNT"
        ' The files in the current folder before the export, used to check that a cancelled export
        ' writes nothing there.
        Dim fichiers() As String = Directory.GetFiles(Directory.GetCurrentDirectory())
        ' With no key present, the export shows exactly one message box, and closing it cancels
        ' the export.
        Assert.Equal(1, FermeMessages(Sub() fenetre.ButtonExport.PerformClick()))
        Assert.Equal(fichiers, Directory.GetFiles(Directory.GetCurrentDirectory()))
        Assert.Equal("TNT", fenetre.DataGridViewProg.Item(cColNomProg, 0).Value)
        Assert.Equal(1000, fenetre.DataGridViewProg.Rows.Count)
    End Sub

End Class
