''' <summary>
''' Manages the main window of the configuration, which holds a program table, cNbListe list grids
''' stacked in one place, and the header boxes of the list that NoListe selects. Only one list grid
''' is visible at a time. Moving to another list hides the current grid, changes NoListe and then
''' lets UpdateList show the new grid and refill the header boxes. Each header box writes its text
''' straight back into the shared arrays at index NoListe, and the save reads those arrays. The File
''' menu reads and writes CSV through LitCSV and EcritCSV and keeps the chosen path in CurrentFile,
''' which the title and Save use.
''' </summary>
Public Class FormMain

    ''' <summary>
    ''' One grid for each list, all at the same place; UpdateList shows the one of NoListe.
    ''' </summary>
    Friend DataGridViewLists(cNbListe - 1) As DataGridView

    Public Sub New()
        InitializeComponent()
        ' Every list grid gets these same nine columns in this order, so a column index means the
        ' same field in each list.
        Dim entetes() As String = {"Setup number", "Committed switch", "Committed switch position", "Uncommitted switch", _
                                   "Uncommitted switch position", "DCSS enabled", "Slot number", "SatCR switch", "One Touch"}
        For n As Integer = 0 To cNbListe - 1
            DataGridViewLists(n) = New DataGridView
            With DataGridViewLists(n)
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                ' Anchored on all four sides, each grid grows and shrinks with the window,
                ' starting from the place set below.
                .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
                .Location = New Point(DataGridViewProg.Left, ButtonExport.Bottom + 8)
                ' Top here is the value that Location set on the line before, so this line must
                ' stay after it; the height then runs down to 12 pixels above the bottom of the
                ' client area.
                .Size = New Size(DataGridViewProg.Width, ClientSize.Height - .Top - 12)
                .Visible = False
                For Each entete As String In entetes
                    .Columns.Add(entete, entete)
                Next
            End With
            ' The grids join the form's controls here, in the constructor, so they already exist
            ' when Load runs EffaceProgListes and UpdateList.
            Controls.Add(DataGridViewLists(n))
        Next
    End Sub

    Private Sub FormMain_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' EffaceProgListes runs before UpdateList, so the list of NoListe is shown from the
        ' emptied tables; the start-up test expects 1000 program rows and 50 rows per list after
        ' this Load.
        EffaceProgListes()
        UpdateList()
        TitreFichier()
        MakeToolTipMain()
    End Sub

#Region "Fichiers"
    Private Sub OpenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OpenToolStripMenuItem.Click
        Using dialogue As New OpenFileDialog With {.Filter = "CSV (*.csv)|*.csv;*.CSV"}
            If dialogue.ShowDialog(Me) = DialogResult.OK Then
                ' CurrentFile changes only after LitCSV returns, and TitreFichier reads it
                ' afterwards for the title, which the open test expects to start with the path
                ' followed by " - ".
                LitCSV(dialogue.FileName)
                CurrentFile = dialogue.FileName
                TitreFichier()
                TitreFichierT()
            End If
        End Using
    End Sub

    Private Sub SaveToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SaveToolStripMenuItem.Click
        Dim ok As Boolean
        ' Without a current file, Save goes through Save As, which asks for a path.
        If String.IsNullOrEmpty(CurrentFile) Then
            SaveAsToolStripMenuItem_Click(sender, e)
        Else
            EcritCSV(CurrentFile, True, ok)
        End If
    End Sub

    Private Sub SaveAsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SaveAsToolStripMenuItem.Click
        Dim ok As Boolean
        Using dialogue As New SaveFileDialog With {.Filter = "CSV (*.csv)|*.csv", .DefaultExt = "csv"}
            If dialogue.ShowDialog(Me) = DialogResult.OK Then
                EcritCSV(dialogue.FileName, True, ok)
                ' The path and the title change only when EcritCSV reports success through ok, so
                ' a failed write keeps the earlier file as the current one.
                If ok Then
                    CurrentFile = dialogue.FileName
                    TitreFichier()
                    TitreFichierT()
                End If
            End If
        End Using
    End Sub

    Private Sub ImportUSBToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ImportUSBToolStripMenuItem.Click
        ImportUSB()
    End Sub

    Private Sub ButtonExport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonExport.Click
        ExportUSB()
    End Sub
#End Region

#Region "Fenetres"
    Private Sub TerrestrialToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TerrestrialToolStripMenuItem.Click
        ' BringToFront follows Show because Show alone does not raise a window that is already
        ' open; both pointing windows only hide when the user closes them, so this reuses the same
        ' instance with its rows.
        FormPointageT.Show()
        FormPointageT.BringToFront()
    End Sub

    Private Sub SatelliteToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SatelliteToolStripMenuItem.Click
        FormPointage.Show()
        FormPointage.BringToFront()
    End Sub

    Private Sub MailToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MailToolStripMenuItem.Click
        FormMail.Show()
        FormMail.BringToFront()
    End Sub
#End Region

#Region "Edition Listes"
    Private Sub ChangeListe(ByVal liste As Integer)
        ' The old grid is hidden while NoListe still names it, since its index is lost after the
        ' assignment.
        DataGridViewLists(NoListe).Visible = False
        NoListe = liste
        ' NoListe must hold the new list before UpdateList fills the header boxes, because their
        ' TextChanged handlers write into the arrays at NoListe, so the new list's own values are
        ' stored back in place.
        UpdateList()
    End Sub

    Private Sub ButtonNextList_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonNextList.Click
        ChangeListe(NoListe + 1)
    End Sub

    Private Sub ButtonPreviousList_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonPreviousList.Click
        ' The list test expects Previous at list 0 to leave NoListe at 0.
        ChangeListe(NoListe - 1)
    End Sub

    ''' <summary>
    ''' UpdateList and LitCSV write the number of the list they show into this box: only another
    ''' number moves to another list.
    ''' </summary>
    Private Sub NumericUpDownNumList_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles NumericUpDownNumList.ValueChanged
        If NumericUpDownNumList.Value <> NoListe Then ChangeListe(CInt(NumericUpDownNumList.Value))
    End Sub

    ''' <summary>
    ''' What is typed into a list's header goes to the entry of NoListe, which UpdateList shows and
    ''' EcritCSVListe saves. Numbers are taken as LitCSV takes them, an empty box as 0.
    ''' </summary>
    Private Sub LitNombre(ByVal texte As String, ByRef valeur As Integer)
        ' An emptied box stores 0 at once, without going through PtDec or CInt.
        If texte = "" Then
            valeur = 0
            Exit Sub
        End If
        PtDec(texte)
        Try
            ' Text that is not a number, or that is too large for Integer, makes CInt throw, and
            ' the catch then leaves the earlier value in place; typing 9750 key by key stores 9,
            ' 97, 975 and then 9750.
            valeur = CInt(texte)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TextBoxNameList_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBoxNameList.TextChanged
        ' Every change is written into the shared array at NoListe, so nothing else has to run
        ' before a save or a list change.
        NameList(NoListe) = TextBoxNameList.Text
    End Sub

    Private Sub ComboBoxLNB_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBoxLNB.TextChanged
        TypeLNB(NoListe) = ComboBoxLNB.Text
    End Sub

    Private Sub TextBoxOL1_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBoxOL1.TextChanged
        LitNombre(TextBoxOL1.Text, OL1(NoListe))
    End Sub

    Private Sub TextBoxOL2_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBoxOL2.TextChanged
        LitNombre(TextBoxOL2.Text, OL2(NoListe))
    End Sub

    Private Sub ComboBoxSelectOL_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBoxSelectOL.TextChanged
        SelectOL(NoListe) = ComboBoxSelectOL.Text
    End Sub

    Private Sub ComboBoxSelectPol_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBoxSelectPol.TextChanged
        SelectPol(NoListe) = ComboBoxSelectPol.Text
    End Sub

    Private Sub TextBoxPos_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBoxPos.TextChanged
        LitNombre(TextBoxPos.Text, Pos(NoListe))
    End Sub
#End Region

End Class
