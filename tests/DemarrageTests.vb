''' <summary>
''' Checks a freshly started main window: setting the default FormMain to Nothing makes the next
''' access build a new one, and Show must then give 1000 program rows numbered 0 to 999, list 0
''' alone visible with 50 rows, and the bare title.
''' </summary>
Public Class DemarrageTests

    <Fact>
    Public Sub LeDemarrageMontreLesProgrammesEtLaListe0()
        ' A new main window, with the state of a program that starts.
        RENSAREN.My.MyProject.Forms.FormMain = Nothing
        NoListe = 0
        CurrentFile = Nothing
        Dim fenetre As FormMain = RENSAREN.My.MyProject.Forms.FormMain
        fenetre.Show()
        Assert.Equal(1000, fenetre.DataGridViewProg.Rows.Count)
        Assert.Equal("0", fenetre.DataGridViewProg.Item(cColNoProg, 0).Value)
        Assert.Equal("999", fenetre.DataGridViewProg.Item(cColNoProg, 999).Value)
        Assert.Equal(0, NoListe)
        Assert.True(fenetre.DataGridViewLists(0).Visible)
        Assert.Equal(50, fenetre.DataGridViewLists(0).Rows.Count)
        For n As Integer = 1 To cNbListe - 1
            Assert.False(fenetre.DataGridViewLists(n).Visible)
        Next
        Assert.Equal("RENSAREN Version 1.0", fenetre.Text)
    End Sub

End Class
