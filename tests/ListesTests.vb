Imports System.IO

Public Class ListesTests

    <Fact>
    Public Sub CeQuiEstTapeDansUneListeResteEtSEnregistre()
        Dim fenetre As FormMain = Demarre()
        ' Setting the box raises ValueChanged, which moves to list 3 through ChangeListe.
        fenetre.NumericUpDownNumList.Value = 3
        Assert.Equal(3, NoListe)
        fenetre.TextBoxNameList.Text = "Hotbird"
        fenetre.TextBoxOL1.Text = "9750"
        fenetre.ButtonNextList.PerformClick()
        Assert.Equal(4, NoListe)
        ' List 4 was never filled, so its name box comes back empty, while list 3 keeps what was
        ' typed into it.
        Assert.Equal("", fenetre.TextBoxNameList.Text)
        Assert.True(fenetre.DataGridViewLists(4).Visible)
        Assert.False(fenetre.DataGridViewLists(3).Visible)
        fenetre.ButtonPreviousList.PerformClick()
        Assert.Equal(3, NoListe)
        Assert.Equal("Hotbird", fenetre.TextBoxNameList.Text)
        Assert.Equal("9750", fenetre.TextBoxOL1.Text)

        Dim ok As Boolean
        Dim chemin As String = Path.Combine(Path.GetTempPath(), "rensaren-listes.csv")
        EcritCSV(chemin, True, ok)
        Dim lignes As New List(Of String)(File.ReadAllLines(chemin))
        ' List blocks are written one after another from list 0 on, so starting at -1 and
        ' searching four times lands on the marker of list 3.
        Dim debut As Integer = -1
        For n As Integer = 0 To 3
            debut = lignes.IndexOf("LstCVS_Begin", debut + 1)
        Next
        Assert.Equal("Nom de la liste / List name;Hotbird;", lignes(debut + 1))
        Assert.Equal("Fréquence OL1 / LO1 frequency;9750;", lignes(debut + 2))

        fenetre.NumericUpDownNumList.Value = 0
        ' Previous at list 0 must leave NoListe at 0 and keep list 0 shown.
        fenetre.ButtonPreviousList.PerformClick()
        Assert.Equal(0, NoListe)
        Assert.True(fenetre.DataGridViewLists(0).Visible)
    End Sub

End Class
