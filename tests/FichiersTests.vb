Imports System.IO

''' <summary>
''' Reads and writes the program's CSV layouts through LitCSV and EcritCSV, using files built in the
''' temporary folder, and checks the grids and shared arrays that these calls fill.
''' </summary>
Public Class FichiersTests

    Private Const EnteteProg As String = ";Nom du programme Setup name;Nom du site Place name;Fréquence Frequency;N° de canal Channel #;Plan de fréquences Frequencies map;Polarisation Polarization;Bande LNB LNB band;Standard;Mode audio Audio mode;Constellation;Largeur de bande Bandwidth;Débit symbole Symbol rate;Intervalle de garde Guard interval;Inversion du spectre Spectrum inversion"
    Private Const EnteteListe As String = ";Numéro de programme Setup number;Switch committed Committed switch"
    Private Const EnteteTer As String = ";Nom de l'émetteur Transmitter name;Plan de fréquences Frequency map"
    Private Const EnteteSat As String = ";Nom du satellite Satellite name;Position orbitale Orbital position"
    ''' <summary>
    ''' The row number followed by nineteen separators makes a blank row of twenty fields, the width
    ''' used here for the blank terminal and satellite rows.
    ''' </summary>
    Private Shared ReadOnly Vide As String = New String(";"c, 19)

    ''' <summary>
    ''' Writes the lines to a file of that name under rensaren-tests in the temporary folder,
    ''' creating the folder when needed and replacing any earlier file of the same name, and returns
    ''' the full path.
    ''' </summary>
    Private Shared Function Fichier(ByVal nom As String, ByVal lignes As IEnumerable(Of String)) As String
        Dim dossier As String = Path.Combine(Path.GetTempPath(), "rensaren-tests")
        Directory.CreateDirectory(dossier)
        Dim chemin As String = Path.Combine(dossier, nom)
        File.WriteAllLines(chemin, lignes)
        Return chemin
    End Function

    ''' <summary>
    ''' Builds a pointing table as it appears in a configuration: a line of three separators, the
    ''' header, the given rows, then blank rows numbered from after the given rows up to lignes - 1;
    ''' with lignes at 10 and one filled row, that makes 12 lines with blank rows 1 to 9.
    ''' </summary>
    Private Shared Function Table(ByVal entete As String, ByVal lignes As Integer, ByVal ParamArray remplies() As String) As List(Of String)
        Dim texte As New List(Of String) From {";;;", entete}
        texte.AddRange(remplies)
        For i As Integer = remplies.Length To lignes - 1
            texte.Add(i & Vide)
        Next
        Return texte
    End Function

    ''' <summary>
    ''' A full configuration in the layout of EcritCSV: programs, list 0, the two pointing tables.
    ''' </summary>
    Private Shared Function Configuration() As String
        ' The program block holds only rows 0, 1 and 999; row 0 gives a frequency and row 1 gives
        ' a channel, so reading the file has to compute the missing value of each.
        Dim texte As New List(Of String) From {"PrgCSV_Begin", EnteteProg,
            "0;TNT;Paris;474.000;;Europe;;;DVB-T/H;;;8;;1/4;",
            "1;Cable;;;30;Europe;;;DVB-C;;256QAM;;6900;;",
            "999;;;;;;;;;;;;;;;",
            "LstCVS_Begin",
            "Nom de la liste / List name;Astra;",
            "Fréquence OL1 / LO1 frequency;9750;",
            "Fréquence OL2 / LO2 frequency;10600;",
            "Sélection OL / LO setup;22kHz;",
            "Sélection polarisation / Polarization setup;13/18V;",
            "Positionneur / Positioner;3;",
            "Type LNB;Ku;",
            EnteteListe,
            "0;0;1;2;;;DiSEqC;4;5;6;"}
        ' List 0 gets all of its cNbLigne rows: row 0 is filled and the rest are blank, with the
        ' ten separators of a list row.
        For i As Integer = 1 To cNbLigne - 1
            texte.Add(i & ";;;;;;;;;;")
        Next
        ' The terminal row gives a frequency but no channel; the satellite row writes its position
        ' as 19,2 with a comma, which the open test expects to read as 19.2.
        texte.AddRange(Table(EnteteTer, 10, "0;Paris;Europe;474.000;;DVB-T/H;8;" & New String(";"c, 12)))
        texte.AddRange(Table(EnteteSat, 32, "0;Astra;19,2;E;11778;V;DVB-S2;27500;" & New String(";"c, 12)))
        Return Fichier("conf.csv", texte)
    End Function

    ''' <summary>
    ''' Flattens every cell of the grid, row by row, with an empty cell as an empty string, so two
    ''' such lists are equal only when both their counts and all their values match.
    ''' </summary>
    Private Shared Function Cellules(ByVal grille As DataGridView) As List(Of String)
        Dim texte As New List(Of String)
        For Each ligne As DataGridViewRow In grille.Rows
            For Each cellule As DataGridViewCell In ligne.Cells
                texte.Add(If(cellule.Value Is Nothing, "", cellule.Value.ToString()))
            Next
        Next
        Return texte
    End Function

    <Fact>
    Public Sub OuvrirUneConfigurationRemplitLesTables()
        ' Demarre resets the shared state first, so what this test sees comes from the file alone.
        Dim fenetre As FormMain = Demarre()
        Dim chemin As String = Configuration()
        ' As File > Open does.
        LitCSV(chemin)
        CurrentFile = chemin
        TitreFichier()
        TitreFichierT()

        Dim prog As DataGridView = fenetre.DataGridViewProg
        Assert.Equal("TNT", prog.Item(cColNomProg, 0).Value)
        Assert.Equal("474.000", prog.Item(cColFreq, 0).Value)
        ' With the Europe plan, 474.000 under DVB-T/H is expected to give channel 21, and channel
        ' 30 of the DVB-C row is expected to give 546.000.
        Assert.Equal("21 (E21)", prog.Item(cColCanal, 0).Value)
        ' The grey marks the columns that the row's standard does not use: polarization and symbol
        ' rate for DVB-T/H, and guard interval for DVB-C, while bandwidth and constellation stay
        ' usable.
        Assert.Equal(Drawing.Color.DimGray, prog.Item(cColPolar, 0).Style.BackColor)
        Assert.Equal(Drawing.Color.DimGray, prog.Item(cColSR, 0).Style.BackColor)
        Assert.NotEqual(Drawing.Color.DimGray, prog.Item(cColBW, 0).Style.BackColor)
        Assert.Equal("546.000", prog.Item(cColFreq, 1).Value)
        Assert.Equal("30 (E30)", prog.Item(cColCanal, 1).Value)
        Assert.Equal(Drawing.Color.DimGray, prog.Item(cColGI, 1).Style.BackColor)
        Assert.NotEqual(Drawing.Color.DimGray, prog.Item(cColConst, 1).Style.BackColor)

        Assert.Equal(0, NoListe)
        Assert.Equal("Astra", fenetre.TextBoxNameList.Text)
        Assert.Equal("9750", fenetre.TextBoxOL1.Text)
        Assert.Equal("10600", fenetre.TextBoxOL2.Text)
        Assert.Equal("22kHz", fenetre.ComboBoxSelectOL.Text)
        Assert.Equal("13/18V", fenetre.ComboBoxSelectPol.Text)
        Assert.Equal("3", fenetre.TextBoxPos.Text)
        Assert.Equal("Ku", fenetre.ComboBoxLNB.Text)
        Assert.Equal("SATCR (EN50494)", fenetre.DataGridViewLists(0).Item(cColSatCR, 0).Value)
        Assert.Equal("6", fenetre.DataGridViewLists(0).Item(cColOneTouch, 0).Value)
        For n As Integer = 0 To cNbListe - 1
            Assert.Equal(n = 0, fenetre.DataGridViewLists(n).Visible)
        Next

        ' LitCSV fills the grids of the two pointing windows' default instances, even though this
        ' test never shows either window.
        Dim ter As DataGridView = RENSAREN.My.MyProject.Forms.FormPointageT.DataGridViewTer
        Assert.Equal("Paris", ter.Item(cColNomTer, 0).Value)
        Assert.Equal("21 (E21)", ter.Item(cColM1Canal, 0).Value)
        Dim sat As DataGridView = RENSAREN.My.MyProject.Forms.FormPointage.DataGridViewSat
        Assert.Equal("Astra", sat.Item(cColNomSat, 0).Value)
        Assert.Equal("19.2", sat.Item(cColPos, 0).Value)
        Assert.Equal("27500", sat.Item(cColT1SR, 0).Value)
        Assert.StartsWith(chemin & " - ", fenetre.Text)
    End Sub

    <Fact>
    Public Sub UnFichierLST05RemplaceLaListe5Seulement()
        Dim fenetre As FormMain = Demarre()
        ' A file named LST05.CSV, holding only a name line, the list header and rows, is expected
        ' to go to list 5 alone: NoListe moves to 5, row 49 holds 100 + 49, and list 0 and the
        ' programs stay as the configuration left them.
        LitCSV(Configuration())
        Dim texte As New List(Of String) From {"Nom de la liste / List name;Cinq;", EnteteListe}
        For i As Integer = 0 To cNbLigne - 1
            texte.Add(i & ";" & (i + 100) & ";;;;;;;;;")
        Next
        LitCSV(Fichier("LST05.CSV", texte))
        Assert.Equal(5, NoListe)
        Assert.Equal("Cinq", fenetre.TextBoxNameList.Text)
        Assert.Equal("149", fenetre.DataGridViewLists(5).Item(cColProg, 49).Value)
        Assert.Equal("Astra", NameList(0))
        Assert.Equal("SATCR (EN50494)", fenetre.DataGridViewLists(0).Item(cColSatCR, 0).Value)
        Assert.Equal("TNT", fenetre.DataGridViewProg.Item(cColNomProg, 0).Value)
    End Sub

    <Fact>
    Public Sub UnFichierDeProgrammesOuUneTableSeule()
        Dim fenetre As FormMain = Demarre()
        LitCSV(Configuration())
        ' A file that starts with the program header and no marker replaces the whole program
        ' table: row 7 is filled, with DAB channel 12 giving 195.936, and row 0 comes back empty,
        ' while list 0 keeps its name.
        LitCSV(Fichier("prog.csv", {EnteteProg, "7;Radio;;;12;Europe;;;DAB;"}))
        Assert.Equal("Radio", fenetre.DataGridViewProg.Item(cColNomProg, 7).Value)
        Assert.Equal("195.936", fenetre.DataGridViewProg.Item(cColFreq, 7).Value)
        Assert.Null(fenetre.DataGridViewProg.Item(cColNomProg, 0).Value)
        Assert.Equal("Astra", NameList(0))

        ' A file holding only the terminal table fills that table and shows its window; the row
        ' with channel 41 gets the frequency 634.000.
        LitCSV(Fichier("Ter.csv", Table(EnteteTer, 10, "0;Lyon;France;;41;DVB-T/H;8;" & New String(";"c, 12))))
        Dim ter As DataGridView = RENSAREN.My.MyProject.Forms.FormPointageT.DataGridViewTer
        Assert.Equal("Lyon", ter.Item(cColNomTer, 0).Value)
        Assert.Equal("634.000", ter.Item(cColM1Freq, 0).Value)
        Assert.True(RENSAREN.My.MyProject.Forms.FormPointageT.Visible)

        ' A satellite row with no frequency keeps an empty transponder cell, while the next row's
        ' 12070 is read.
        LitCSV(Fichier("Sat.csv", Table(EnteteSat, 32, "0;Hotbird;13.0;E;" & New String(";"c, 16), "1;Astra 3;23.5;E;12070;H;DVB-S;27500;" & New String(";"c, 12))))
        Dim sat As DataGridView = RENSAREN.My.MyProject.Forms.FormPointage.DataGridViewSat
        Assert.Equal("Hotbird", sat.Item(cColNomSat, 0).Value)
        Assert.Equal("12070", sat.Item(cColT1Freq, 1).Value)
        Assert.Equal("", sat.Item(cColT1Freq, 0).Value)
    End Sub

    <Fact>
    Public Sub UneConfigurationEnregistreeSeRouvrePareille()
        Dim fenetre As FormMain = Demarre()
        LitCSV(Configuration())
        Dim ok As Boolean
        Dim copie As String = Path.Combine(Path.GetTempPath(), "rensaren-tests", "copie.csv")
        EcritCSV(copie, True, ok)
        Assert.True(ok)
        ' These references stay valid across the Demarre call below, because Demarre clears and
        ' refills the rows of the same default windows rather than making new ones.
        Dim ter As DataGridView = RENSAREN.My.MyProject.Forms.FormPointageT.DataGridViewTer
        Dim sat As DataGridView = RENSAREN.My.MyProject.Forms.FormPointage.DataGridViewSat
        Dim avant As New List(Of String)(Cellules(fenetre.DataGridViewProg))
        avant.AddRange(Cellules(fenetre.DataGridViewLists(0)))
        avant.AddRange(Cellules(ter))
        avant.AddRange(Cellules(sat))

        ' Every table is emptied before the copy is read, so equal lists show that saving and
        ' reading carried every cell and that nothing is left over from before.
        Demarre()
        LitCSV(copie)
        Dim apres As New List(Of String)(Cellules(fenetre.DataGridViewProg))
        apres.AddRange(Cellules(fenetre.DataGridViewLists(0)))
        apres.AddRange(Cellules(ter))
        apres.AddRange(Cellules(sat))
        Assert.Equal(avant, apres)
        Assert.Equal("Astra", NameList(0))
        Assert.Equal(9750, OL1(0))
    End Sub

    <Fact>
    Public Sub LesCanauxDesProgrammesSuiventLePlanEtLeStandardDeLeurLigne()
        Dim fenetre As FormMain = Demarre()
        LitCSV(Fichier("canaux.csv", {EnteteProg,
            "0;Radio;;;12;Europe;;;DAB;",
            "1;TV;;474.000;;Europe;;;DVB-T/H;",
            "2;Moscou;;49.750;;OIRT;;;PAL;",
            "3;Cable;;471.250;;France cable;;;PAL;",
            "4;Vide;;;;Europe;;;PAL;"}))
        Dim prog As DataGridView = fenetre.DataGridViewProg
        ' Each row's own plan and standard choose the channel text: DAB channel 12 shows as "12 (
        ' 8A)", OIRT 49.750 as channel 1, France cable 471.250 as channel 21, and a row with
        ' neither frequency nor channel stays empty.
        Assert.Equal("12 ( 8A)", prog.Item(cColCanal, 0).Value)
        Assert.Equal("21 (E21)", prog.Item(cColCanal, 1).Value)
        Assert.Equal("1 (R 1)", prog.Item(cColCanal, 2).Value)
        Assert.Equal("21 (E21)", prog.Item(cColCanal, 3).Value)
        Assert.Equal("", prog.Item(cColCanal, 4).Value)

        ' A channel beyond the 41 DAB blocks, found under a TV standard, then a DAB search.
        Pays = "Europe"
        ' Pays and Standard are set before InitPlanFreq, and Standard changes between the two
        ' searches.
        Standard = "PAL"
        InitPlanFreq()
        ChercheCanal(FrequenceCanal(60))
        Standard = "DAB"
        ChercheCanal(TabCanalDAB(12).freq)
        ' After the PAL search, this DAB search must again give channel 12 in NoCanal.
        Assert.Equal(12, NoCanal)
    End Sub

    <Fact>
    Public Sub ChaqueMultiplexDeLaTableTerrestreALeSien()
        Demarre()
        ' The row fills multiplexes 1 and 2, gives multiplex 3 only a standard and a bandwidth,
        ' and leaves multiplex 4 empty.
        LitCSV(Fichier("Ter.csv", Table(EnteteTer, 10, "0;Paris;Europe;474.000;;DVB-T/H;8;482.000;;DVB-T/H;8;;;DVB-T/H;8;;;;;;")))
        Dim ter As DataGridView = RENSAREN.My.MyProject.Forms.FormPointageT.DataGridViewTer
        Assert.Equal("474.000", ter.Item(cColM1Freq, 0).Value)
        Assert.Equal("21 (E21)", ter.Item(cColM1Canal, 0).Value)
        Assert.Equal("482.000", ter.Item(cColM2Freq, 0).Value)
        Assert.Equal("22 (E22)", ter.Item(cColM2Canal, 0).Value)
        Assert.Equal("", ter.Item(cColM3Freq, 0).Value)
        Assert.Equal("", ter.Item(cColM3Canal, 0).Value)
        ' These loops treat every column from the first constant to the second as one contiguous
        ' run.
        For colonne As Integer = cColM4Freq To cColM4BW
            Assert.Equal("", ter.Item(colonne, 0).Value)
        Next
        For colonne As Integer = cColNomTer To cColM4BW
            Assert.Equal("", ter.Item(colonne, 1).Value)
        Next
    End Sub

    <Fact>
    Public Sub UneLigneDeListeSansSatCRGardeSesColonnes()
        Demarre()
        ' This file has no name line, and row 0 leaves the fields before and between its values
        ' empty.
        Dim texte As New List(Of String) From {EnteteListe, "0;12;;;;;;3;;1;"}
        For i As Integer = 1 To cNbLigne - 1
            texte.Add(i & ";;;;;;;;;;")
        Next
        LitCSV(Fichier("LST02.CSV", texte))
        Dim ok As Boolean
        Dim copie As String = Path.Combine(Path.GetTempPath(), "rensaren-tests", "liste.csv")
        EcritCSV(copie, True, ok)
        ' The saved file must hold the same row text, so empty fields keep their places through
        ' both reading and writing.
        Assert.Contains("0;12;;;;;;3;;1;", File.ReadAllLines(copie))
    End Sub

End Class
