' Reads and writes the program's semicolon-separated files and keeps the per-list settings that go
' with them. LitCSV walks a file line by line: marker lines and header lines switch section flags,
' and each later data row is copied into the program grid, a list grid, or the terrestrial or
' satellite grid of the pointing forms, with rows counted by a shared counter. The Ecrit routines
' write the same grids back in the layout LitCSV reads, so a full file is a PrgCSV_Begin marker,
' the program table, twenty marked lists and optionally both pointing tables. NoListe and the
' per-list arrays are shared by LitCSV, UpdateList and the clearing routines, and UpdateList must
' run after the arrays change for the controls to show them.
Imports System
Imports System.IO
Imports System.Text
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Data
Imports System.Drawing

Module CsvIO

   ''' <summary>
   ''' Set while reading a file that contains PrgCSV_Begin or LstCVS_Begin; when a table fills up,
   ''' LitCSV then turns off only that table's flag and keeps reading instead of stopping.
   ''' </summary>
   Public CSVConf As Boolean
   ''' <summary>
   ''' CSVProg, CSVList, CSVTer and CSVSat tell LitCSV which table the current data row belongs to;
   ''' a header line turns one on, and the table's last row turns it off in a full file.
   ''' </summary>
   Public CSVProg As Boolean
   Public CSVList As Boolean
   Public CSVTer As Boolean
   Public CSVSat As Boolean
   ''' <summary>
   ''' Index of the list being read or shown; LitCSV sets it from the file name or counts it up at
   ''' each list marker, and UpdateList clamps it to 0..cNbListe-1.
   ''' </summary>
   Public NoListe As Integer
   ''' <summary>
   ''' Sizes: the program grid holds rows 0 to 999, each list grid 50 rows, and there are 20 lists;
   ''' each per-list array below has one slot per list.
   ''' </summary>
   Public Const cNbProg As Integer = 1000
   Public Const cNbLigne As Integer = 50
   Public Const cNbListe As Integer = 20
   ''' <summary>
   ''' Per-list settings indexed by list number, filled from the label;value lines after each
   ''' LstCVS_Begin marker and written back by EcritCSVListe.
   ''' </summary>
   Public NameList(cNbListe - 1) As String
   Public TypeLNB(cNbListe - 1) As String
   Public OL1(cNbListe - 1) As Integer
   Public OL2(cNbListe - 1) As Integer
   Public SelectOL(cNbListe - 1) As String
   Public SelectPol(cNbListe - 1) As String
   Public Pos(cNbListe - 1) As Integer
#Region "Compilation Constants"
   ''' <summary>
   ''' Grid column numbers. cColNoProg..cColInv index the program grid, cColNomTer..cColM4BW the
   ''' terrestrial grid, cColNomSat..cColT4SR the satellite grid and cColProg..cColOneTouch each
   ''' list grid. In terrestrial, satellite and list files each row begins with its row number, so
   ''' grid column c is read from file field c+1.
   ''' </summary>
   Public Const cColNoProg As Integer = 0
   Public Const cColNomProg As Integer = 1
   Public Const cColNomSite As Integer = 2
   ''' <summary>
   ''' The program grid order differs from the file order: the file holds frequency, channel, plan,
   ''' polarization and band in fields 3 to 7 and the standard in field 8, while the grid holds the
   ''' standard in column 3.
   ''' </summary>
   Public Const cColStd As Integer = 3
   Public Const cColFreq As Integer = 4
   Public Const cColCanal As Integer = 5
   Public Const cColPlanFreq As Integer = 6
   Public Const cColPolar As Integer = 7
   Public Const cColBande As Integer = 8
   Public Const cColAudio As Integer = 9
   Public Const cColConst As Integer = 10
   Public Const cColBW As Integer = 11
   Public Const cColSR As Integer = 12
   Public Const cColGI As Integer = 13
   Public Const cColInv As Integer = 14
   Public Const cColNomTer As Integer = 0
   Public Const cColPlanT As Integer = 1
   ''' <summary>
   ''' Each multiplex takes four columns, so multiplex n starts at cColM1Freq + 4*(n-1); multiplex 3
   ''' starts at 2 + 8 = 10.
   ''' </summary>
   Public Const cColM1Freq As Integer = 2
   Public Const cColM1Canal As Integer = 3
   Public Const cColM1Std As Integer = 4
   Public Const cColM1BW As Integer = 5
   Public Const cColM2Freq As Integer = 6
   Public Const cColM2Canal As Integer = 7
   Public Const cColM2Std As Integer = 8
   Public Const cColM2BW As Integer = 9
   Public Const cColM3Freq As Integer = 10
   Public Const cColM3Canal As Integer = 11
   Public Const cColM3Std As Integer = 12
   Public Const cColM3BW As Integer = 13
   Public Const cColM4Freq As Integer = 14
   Public Const cColM4Canal As Integer = 15
   Public Const cColM4Std As Integer = 16
   Public Const cColM4BW As Integer = 17
   Public Const cColNomSat As Integer = 0
   Public Const cColPos As Integer = 1
   Public Const cColOrientation As Integer = 2
   ''' <summary>
   ''' Each transponder also takes four columns from cColT1Freq; transponder 4 starts at 3 + 12 =
   ''' 15.
   ''' </summary>
   Public Const cColT1Freq As Integer = 3
   Public Const cColT1Pol As Integer = 4
   Public Const cColT1Std As Integer = 5
   Public Const cColT1SR As Integer = 6
   Public Const cColT2Freq As Integer = 7
   Public Const cColT2Pol As Integer = 8
   Public Const cColT2Std As Integer = 9
   Public Const cColT2SR As Integer = 10
   Public Const cColT3Freq As Integer = 11
   Public Const cColT3Pol As Integer = 12
   Public Const cColT3Std As Integer = 13
   Public Const cColT3SR As Integer = 14
   Public Const cColT4Freq As Integer = 15
   Public Const cColT4Pol As Integer = 16
   Public Const cColT4Std As Integer = 17
   Public Const cColT4SR As Integer = 18
   Public Const cColProg As Integer = 0
   Public Const cColComm As Integer = 1
   Public Const cColPosComm As Integer = 2
   Public Const cColUncomm As Integer = 3
   Public Const cColPosUncomm As Integer = 4
   Public Const cColSatCR As Integer = 5
   Public Const cColSlot As Integer = 6
   Public Const cColSW As Integer = 7
   Public Const cColOneTouch As Integer = 8
#End Region
#Region "GESTION FICHIER CSV"
   ''' <summary>
   ''' Full path of the open file; the title routines show only its last path segment, and an empty
   ''' value gives the default titles.
   ''' </summary>
   Public CurrentFile As String

   ''' <summary>
   ''' Rewrites the decimal separator in st, in place, to the current culture's currency separator
   ''' so a later CDbl or CInt can read it. With a comma culture 12.5 becomes 12,5; with a dot
   ''' culture 12,5 becomes 12.5. For any other separator st ends up empty.
   ''' </summary>
   Public Sub PtDec(ByRef st As String)
      Dim sep As String
      Dim Str1 As String
      sep = Globalization.CultureInfo.CurrentCulture.NumberFormat.CurrencyDecimalSeparator
      Str1 = ""
      If sep = "." Then
         Str1 = st.Replace(",", sep)
      End If
      If sep = "," Then
         Str1 = st.Replace(".", sep)
      End If
      st = Str1
   End Sub

   ''' <summary>
   ''' Sets the main window title and the FormPointageT title. Without a current file both get
   ''' defaults: assembly name with major.minor version, and the form's title from its own
   ''' resources. With a file, its name is put in front of both.
   ''' </summary>
   Public Sub TitreFichierT() 'make a title
      Dim resources As New System.ComponentModel.ComponentResourceManager(GetType(FormPointageT))
      Dim chaine() As String
      Dim Info As ApplicationServices.AssemblyInfo = My.Application.Info
      If String.IsNullOrEmpty(CurrentFile) Then
         FormMain.Text = Info.AssemblyName & " Version " & Info.Version.Major & "." & Info.Version.Minor
         FormPointageT.Text = resources.GetString("$this.Text") ' Titre tableau pointage
      Else
         ' Split on backslash and keep the last piece, so C:\data\lst03.csv gives lst03.csv, and a
         ' name with no backslash is kept whole.
         chaine = Split(CurrentFile, "\")
         FormMain.Text = chaine(chaine.Length - 1) & " - " & Info.CompanyName & " " & Info.AssemblyName & " Version " & Info.Version.Major & "." & Info.Version.Minor
         FormPointageT.Text = chaine(chaine.Length - 1) & " - " & resources.GetString("$this.Text") ' Titre tableau pointage
      End If
      Info = Nothing
      ' Lets the forms repaint their new titles before the caller goes on.
      Application.DoEvents()
   End Sub

   ''' <summary>
   ''' Same as TitreFichierT, but for the FormPointage window and its own resource title.
   ''' </summary>
   Public Sub TitreFichier() 'make a title
      Dim resources As New System.ComponentModel.ComponentResourceManager(GetType(FormPointage))
      Dim chaine() As String
      Dim Info As ApplicationServices.AssemblyInfo = My.Application.Info
      If String.IsNullOrEmpty(CurrentFile) Then
         FormMain.Text = Info.AssemblyName & " Version " & Info.Version.Major & "." & Info.Version.Minor
         FormPointage.Text = resources.GetString("$this.Text") ' Titre tableau pointage
      Else
         chaine = Split(CurrentFile, "\")
         FormMain.Text = chaine(chaine.Length - 1) & " - " & Info.CompanyName & " " & Info.AssemblyName & " Version " & Info.Version.Major & "." & Info.Version.Minor
         FormPointage.Text = chaine(chaine.Length - 1) & " - " & resources.GetString("$this.Text") ' Titre tableau pointage
      End If
      Info = Nothing
      Application.DoEvents()
   End Sub

   ''' <summary>
   ''' Loads a semicolon-separated file into the grids and list arrays. Marker and header lines only
   ''' change state; data rows go to whichever section flag is on, with nprg as the row within that
   ''' section. In each pass the data branches run before the header tests, so a header line is
   ''' never read as a row of the section it opens. A file named like LST07.CSV is read as a single
   ''' list into list 7.
   ''' </summary>
   Public Sub LitCSV(ByVal filename As String)
      Dim ligne As String
      Dim liste() As String
      Dim index As Integer
      Dim nprg As Integer
      ' All section flags start off, so a file without markers or headers puts nothing in the
      ' grids.
      CSVConf = False
      CSVProg = False
      CSVList = False
      CSVTer = False
      CSVSat = False
      Using file As New StreamReader(filename)
      If Not file Is Nothing Then
         FormMain.Cursor = Cursors.WaitCursor
         ' InStr is 1-based and returns 0 when not found. For LST07.CSV, LST at 1 gives Pos_Begin
         ' 4 and .CSV sits at 6; a difference of 2 means two characters between, Mid takes 07 and
         ' NoListe becomes 7. Without LST, Pos_Begin is 3 and the test fails.
         Dim Pos_Begin As Integer = InStr(UCase(filename), "LST") + 3
         Dim Pos_End As Integer = InStr(UCase(filename), ".CSV")
         ' effacer cette liste
         If Pos_Begin > 3 And Pos_End > 0 And (Pos_End - Pos_Begin) = 2 Then
            Try
               ' Hides the list grid shown until now; the empty Catch lets this pass when NoListe
               ' does not name a grid.
               FormMain.DataGridViewLists(NoListe).Visible = False
            Catch ex As Exception
            End Try
            NoListe = CInt(Mid(filename, Pos_Begin, Pos_End - Pos_Begin))
            FormMain.NumericUpDownNumList.Text = NoListe.ToString()
            ' Resets the target list's settings and refills its grid with 50 blank rows before the
            ' file's rows are added.
            NameList(NoListe) = ""
            OL1(NoListe) = 0
            OL2(NoListe) = 0
            SelectOL(NoListe) = ""
            SelectPol(NoListe) = ""
            Pos(NoListe) = 0
            FormMain.DataGridViewLists(NoListe).Rows.Clear()
            For nprg = 0 To cNbLigne - 1
               FormMain.DataGridViewLists(NoListe).Rows.Add(New String() {""})
            Next
            Call UpdateList()
         End If
         Do
            ligne = file.ReadLine
            ' Fields are split on every semicolon, with no quoting; an empty line gives a single
            ' empty field.
            liste = Split(ligne, ";") ' separate line by ";"
            ' PrgCSV_Begin opens a full file: CSVConf keeps a finished table from ending the read,
            ' and NoListe at -1 makes the first list marker land on list 0.
            If InStr(ligne, "PrgCSV_Begin") Then
               CSVConf = True
               NoListe = -1
            End If
            ' Each LstCVS_Begin starts the next list: it ends the program section, hides the
            ' previous list grid, moves NoListe on by one, resets that list's settings with Ku as
            ' LNB type and clears its grid to 50 blank rows.
            If InStr(ligne, "LstCVS_Begin") Then
               CSVConf = True
               CSVProg = False
               Try
                  FormMain.DataGridViewLists(NoListe).Visible = False
               Catch ex As Exception
               End Try
               NoListe = NoListe + 1
               FormMain.NumericUpDownNumList.Text = NoListe.ToString()
               NameList(NoListe) = ""
               TypeLNB(NoListe) = "Ku"
               OL1(NoListe) = 0
               OL2(NoListe) = 0
               SelectOL(NoListe) = ""
               SelectPol(NoListe) = ""
               Pos(NoListe) = 0
               ' effacer cette liste
               FormMain.DataGridViewLists(NoListe).Rows.Clear()
               For nprg = 0 To cNbLigne - 1
                  FormMain.DataGridViewLists(NoListe).Rows.Add(New String() {""})
               Next
               Call UpdateList()
            End If
            ' Program rows: index is the file field position, so the literal cases 3 to 8 are file
            ' positions, each written to the grid column of that value. Channel and frequency are
            ' reconciled only at field 8, the standard, after fields 3 and 4 have been read.
            If CSVProg And Not ligne = Nothing Then
               ' Reset for every row, so an empty channel field stays at -1 and the channel is
               ' looked up from the frequency instead, and an empty or unreadable frequency is 0,
               ' not the previous row's.
               NoCanal = -1
               Frequence = 0
               For index = 0 To liste.Length - 1
                  ' Fields past the spectrum inversion field are ignored, and an empty field
                  ' leaves its grid cell as it was.
                  If (index > cColInv) Then Exit For
                  If Not (liste(index) Is Nothing Or liste(index) = "") Then
                     Select Case index
                        Case cColNoProg
                           Try
                              ' The row number from the file picks the grid row; if it cannot be
                              ' read, nprg keeps the count carried from the previous row.
                              nprg = CInt(liste(cColNoProg))
                           Catch ex As Exception
                           End Try
                        Case cColNomProg
                           FormMain.DataGridViewProg.Item(cColNomProg, nprg).Value = liste(cColNomProg)
                        Case cColNomSite
                           FormMain.DataGridViewProg.Item(cColNomSite, nprg).Value = liste(cColNomSite)
                        Case 3 ' fréquence
                           ' The frequency is kept times 1000: 474.000 becomes 474000 and is shown
                           ' again with three decimals.
                           PtDec(liste(index))
                           Try
                              Frequence = CDbl(liste(index)) * 1000
                           Catch ex As Exception
                           End Try
                           FormMain.DataGridViewProg.Item(cColFreq, nprg).Value = String.Format("{0:#.000}", Frequence / 1000)
                        Case 4 ' canal
                           Try
                              ' A cell saved as number plus name, as this routine writes it below,
                              ' fails CInt and leaves NoCanal at -1, so the channel is searched
                              ' again from the frequency.
                              NoCanal = CInt(liste(index)) ' convertit la chaine de caractére en int
                           Catch ex As Exception
                           End Try
                           If NoCanal = -1 Then
                              FormMain.DataGridViewProg.Item(cColCanal, nprg).Value = ""
                           Else
                              FormMain.DataGridViewProg.Item(cColCanal, nprg).Value = NoCanal
                           End If
                        Case 5 ' plan de fréquences
                           Pays = liste(index)
                           FormMain.DataGridViewProg.Item(cColPlanFreq, nprg).Value = Pays
                           ' The plan's table is built at the standard column, once Standard is
                           ' known, because that column is where channel and frequency are
                           ' reconciled.
                        Case 6 ' polarisation
                           FormMain.DataGridViewProg.Item(cColPolar, nprg).Value = liste(index)
                        Case 7 ' bande LNB
                           FormMain.DataGridViewProg.Item(cColBande, nprg).Value = liste(index)
                        Case 8 ' standard
                           ' Here frequency and channel from fields 3 and 4 are both known.
                           ' InitPlanFreq runs after Standard is set and before the lookups.
                           ' Without a channel, ChercheCanal searches one from the frequency; with
                           ' one, the frequency is recomputed from the channel, from TabCanalDAB
                           ' for DAB, and the frequency cell is overwritten.
                           Standard = liste(index)
                           InitPlanFreq()
                           FormMain.DataGridViewProg.Item(cColStd, nprg).Value = Standard
                           CellColor(Standard, nprg)
                           If NoCanal = -1 Then ' la case canal n'est pas remplie
                              ChercheCanal(Frequence)
                           Else
                              If Standard = "DAB" Then
                                 Frequence = TabCanalDAB(NoCanal).freq
                              Else
                                 Frequence = FrequenceReelle(FrequenceCanal(NoCanal))
                              End If
                              FormMain.DataGridViewProg.Item(cColFreq, nprg).Value = String.Format("{0:#.000}", Frequence / 1000)
                           End If
                           ' With a channel, its name is looked up and, if NomCanal is then not
                           ' empty, the channel cell shows number and name as N (name); without
                           ' one the cell is emptied.
                           If Not NoCanal = -1 Then
                              If Standard = "DAB" Then ' la case canal est remplie
                                 ChercheNomCanal(TabCanalDAB(NoCanal).freq)
                              Else
                                 ChercheNomCanal(FrequenceCanal(NoCanal))
                              End If
                              If Not NomCanal = "" Then FormMain.DataGridViewProg.Item(cColCanal, nprg).Value = NoCanal.ToString & " (" & NomCanal & ")"
                           Else
                              FormMain.DataGridViewProg.Item(cColCanal, nprg).Value = ""
                           End If
                        Case cColAudio
                           FormMain.DataGridViewProg.Item(cColAudio, nprg).Value = liste(index)
                        Case cColConst
                           FormMain.DataGridViewProg.Item(cColConst, nprg).Value = liste(index)
                        Case cColBW
                           FormMain.DataGridViewProg.Item(cColBW, nprg).Value = liste(index)
                        Case cColSR
                           FormMain.DataGridViewProg.Item(cColSR, nprg).Value = liste(index)
                        Case cColGI
                           FormMain.DataGridViewProg.Item(cColGI, nprg).Value = liste(index)
                        Case cColInv
                           FormMain.DataGridViewProg.Item(cColInv, nprg).Value = liste(index)
                     End Select
                  End If
               Next
               ' After each row the counter moves to the next grid row. At row 999 a full file
               ' ends the program section and reading goes on; a file without markers stops.
               If nprg < cNbProg - 1 Then
                  nprg = nprg + 1 ' increment ProgramNumber bucle schedule list
               Else
                  If CSVConf Then
                     CSVProg = False
                  Else
                     Exit Do
                  End If
               End If
            End If
            ' Terrestrial rows: the loop starts at -1 so field 0, the row number, is skipped, and
            ' grid column index is filled from file field index+1. An empty field clears its cell,
            ' and columns past the last multiplex bandwidth are ignored.
            If CSVTer And Not ligne = Nothing Then
               For index = -1 To liste.Length
                  If (index > cColM4BW) Then Exit For
                  If index >= 0 Then
                     ' Each multiplex starts with no channel and no frequency, as each program row does.
                     If index = cColM1Freq Or index = cColM2Freq Or index = cColM3Freq Or index = cColM4Freq Then NoCanal = -1 : Frequence = 0
                     If Not (liste(index + 1) Is Nothing Or liste(index + 1) = "") Then
                        Select Case index
                           Case cColPlanT
                              Pays = liste(index + 1)
                              FormPointageT.DataGridViewTer.Item(index, nprg).Value = Pays
                           Case cColM1Freq, cColM2Freq, cColM3Freq, cColM4Freq
                              Try
                                 ' Frequencies are read here with CDbl and no PtDec, so the text
                                 ' must already use the current culture's separator.
                                 Frequence = CDbl(liste(index + 1)) * 1000
                              Catch ex As Exception
                              End Try
                              FormPointageT.DataGridViewTer.Item(index, nprg).Value = String.Format("{0:#.000}", Frequence / 1000)
                           Case cColM1Canal, cColM2Canal, cColM3Canal, cColM4Canal
                              Try
                                 NoCanal = CInt(liste(index + 1)) ' convertit la chaine de caractére en int
                              Catch ex As Exception
                              End Try
                              If NoCanal = -1 Then
                                 FormPointageT.DataGridViewTer.Item(index, nprg).Value = ""
                              Else
                                 FormPointageT.DataGridViewTer.Item(index, nprg).Value = NoCanal
                              End If
                           Case cColM1Std, cColM2Std, cColM3Std, cColM4Std
                              ' At a multiplex standard column, index-2 is that multiplex's
                              ' frequency column and index-1 its channel column, for multiplex 1
                              ' columns 4, 2 and 3; they are reconciled as for program rows, with
                              ' no DAB table.
                              Standard = liste(index + 1)
                              InitPlanFreq()
                              FormPointageT.DataGridViewTer.Item(index, nprg).Value = Standard
                              If NoCanal = -1 Then ' la case canal n'est pas remplie
                                 ChercheCanal(Frequence)
                              Else
                                 Frequence = FrequenceReelle(FrequenceCanal(NoCanal))
                                 FormPointageT.DataGridViewTer.Item(index - 2, nprg).Value = String.Format("{0:#.000}", Frequence / 1000)
                              End If
                              If Not NoCanal = -1 Then
                                 ChercheNomCanal(FrequenceCanal(NoCanal))
                                 If Not NomCanal = "" Then FormPointageT.DataGridViewTer.Item(index - 1, nprg).Value = NoCanal.ToString & " (" & NomCanal & ")"
                              Else
                                 FormPointageT.DataGridViewTer.Item(index - 1, nprg).Value = ""
                              End If
                           Case Else
                              FormPointageT.DataGridViewTer.Item(index, nprg).Value = liste(index + 1)
                        End Select
                     Else
                        FormPointageT.DataGridViewTer.Item(index, nprg).Value = ""
                     End If
                  End If
               Next
               ' The terrestrial table has 10 rows, 0 to 9; the tenth ends the section.
               If nprg < 9 Then
                  nprg = nprg + 1 ' increment ProgramNumber bucle schedule list
               Else
                  If CSVConf Then
                     CSVTer = False
                  Else
                     Exit Do
                  End If
               End If
            End If
            ' Satellite rows: as for terrestrial rows, grid column index takes file field index+1,
            ' stored as text; only the orbital position gets its decimal separator converted
            ' first.
            If CSVSat And Not ligne = Nothing Then
               For index = -1 To liste.Length
                  If (index > cColT4SR) Then Exit For
                  If index >= 0 Then
                     If Not liste(index) Is Nothing Then
                        Select Case index
                           Case cColPos
                              PtDec(liste(cColPos + 1))
                           Case Else
                        End Select
                        FormPointage.DataGridViewSat.Item(index, nprg).Value = liste(index + 1)
                     Else
                        FormPointage.DataGridViewSat.Item(index, nprg).Value = ""
                     End If
                  End If
               Next
               ' The satellite table has 32 rows, 0 to 31.
               If nprg < 31 Then
                  nprg = nprg + 1 ' increment ProgramNumber bucle schedule list
               Else
                  If CSVConf Then
                     CSVSat = False
                  Else
                     Exit Do
                  End If
               End If
            End If
            ' List rows are read only while nprg is under 50, into the grid of list NoListe. The
            ' loop stops at the second-to-last field so index+1 stays inside the split fields.
            If CSVList And nprg < cNbLigne And Not ligne = Nothing Then
               For index = -1 To liste.Length - 2
                  If index > cColOneTouch Then Exit For
                  ' Short SatCR names from older files become the names the grid uses;
                  ' EcritCSVListe maps them back when saving.
                  If index = cColSatCR And liste(index + 1) = "DiSEqC" Then ' compatibilité ancien format
                     liste(index + 1) = "SATCR (EN50494)"
                  End If
                  If index = cColSatCR And liste(index + 1) = "SCD2" Then ' compatibilité ancien format
                     liste(index + 1) = "SCD2 (EN50607)"
                  End If
                  If index = cColSatCR And liste(index + 1) = "SKY" Then ' compatibilité ancien format
                     liste(index + 1) = "SKY (EN50607+)"
                  End If
                  If index >= 0 Then
                     If Not liste(index + 1) Is Nothing Then
                        FormMain.DataGridViewLists(NoListe).Item(index, nprg).Value = liste(index + 1)
                     Else
                        FormMain.DataGridViewLists(NoListe).Item(index, nprg).Value = ""
                     End If
                  End If
               Next
               ' After the 50th row a full file turns list reading off, so the label lines after
               ' the next marker are not taken as rows; a single-list file stops.
               If nprg < cNbLigne - 1 Then
                  nprg = nprg + 1 ' increment ProgramNumber bucle schedule list
               Else
                  If CSVConf Then
                     CSVList = False
                  Else
                     Exit Do
                  End If
               End If
            End If
            ' Header lines carry a column title in field 1; each one turns on its section, shows
            ' its form and restarts the row count. The program header also rebuilds 1000 rows,
            ' each with its own number in column 0.
            If liste.Length > 1 Then
               If InStr(liste(1), "Transmitter name") Then
                  CSVTer = True
                  FormPointageT.Visible = True
                  FormPointageT.BringToFront()
                  index = 0
                  nprg = 0
               End If
               If InStr(liste(1), "Satellite name") Then
                  CSVSat = True
                  FormPointage.Visible = True
                  FormPointage.BringToFront()
                  index = 0
                  nprg = 0
               End If
               If InStr(liste(1), "Setup name") Then
                  CSVProg = True
                  FormMain.BringToFront()
                  index = 0
                  nprg = 0
                  FormMain.DataGridViewProg.Rows.Clear()
                  For i As Integer = 0 To cNbProg - 1
                     FormMain.DataGridViewProg.Rows.Add(New String() {CStr(i)})
                  Next
               End If
               If InStr(liste(1), "Setup number") Then
                  CSVList = True
                  FormMain.BringToFront()
                  index = 0
                  nprg = 0
               End If
            End If
            ' Label;value lines of a list: InStr finds the English label inside the longer
            ' bilingual text in field 0, and the value in field 1 goes to the slot of the current
            ' list.
            If InStr(liste(0), "List name") Then
               NameList(NoListe) = liste(1)
            End If
            If InStr(liste(0), "LO1 frequency") Then
               ' LO and positioner values pass through PtDec, then CInt, which rounds a fractional
               ' value to a whole number; an unreadable value leaves the slot as it was, 0 after a
               ' marker.
               PtDec(liste(1))
               Try
                  OL1(NoListe) = CInt(liste(1)) ' convertit la chaine de caractére en int
               Catch ex As Exception
               End Try
            End If
            If InStr(liste(0), "LO2 frequency") Then
               PtDec(liste(1))
               Try
                  OL2(NoListe) = CInt(liste(1)) ' convertit la chaine de caractére en int
               Catch ex As Exception
               End Try
            End If
            If InStr(liste(0), "LO setup") Then
               SelectOL(NoListe) = liste(1)
            End If
            If InStr(liste(0), "Polarization setup") Then
               SelectPol(NoListe) = liste(1)
            End If
            If InStr(liste(0), "Positioner") Then
               PtDec(liste(1))
               Try
                  Pos(NoListe) = CInt(liste(1)) ' convertit la chaine de caractére en int
               Catch ex As Exception
               End Try
            End If
            If InStr(liste(0), "Type LNB") Then
               TypeLNB(NoListe) = liste(1)
            End If
         Loop Until file.EndOfStream
         ' After a full file, NoListe returns to 0 so UpdateList shows the first list, the
         ' pointing forms are hidden and the main form comes forward.
         If CSVConf Then
            Try
               FormMain.DataGridViewLists(NoListe).Visible = False
            Catch ex As Exception
            End Try
            NoListe = 0
            Call UpdateList()
            FormPointageT.Visible = False
            FormPointage.Visible = False
            FormMain.BringToFront()
         End If
         ' After a single-list file, the controls are refreshed to show the list just read.
         If CSVList Then
            Call UpdateList()
         End If
         FormMain.Cursor = Cursors.Default
         file.Close()
      End If
      End Using

   End Sub
#End Region

#Region "ecrit dans fichiers csv"

   ''' <summary>
   ''' Writes the terrestrial table: two header lines, the second with Transmitter name in field 1,
   ''' which LitCSV uses to start the section, then 10 rows of row number, name, plan and four
   ''' multiplexes. An empty cell gives an empty field, and every field ends with a semicolon.
   ''' </summary>
   Public Sub EcritCSVTer(ByVal file As StreamWriter)
      Dim buff As String
      file.WriteLine(";;;Multiplex n° 1 / Multiplex #1;;;;Multiplex n° 2 / Multiplex #2;;;;Multiplex n° 3 / Multiplex #3;;;;Multiplex n° 4 / Multiplex #4")
      file.WriteLine(";Nom de l'émetteur Transmitter name;Plan de fréquences Frequency map;Fréquence Frequency;Numéro de canal Channel number;Standard;Largeur de bande Bandwidth" & _
                     ";Fréquence Frequency;Numéro de canal Channel number;Standard;Largeur de bande Bandwidth;Fréquence Frequency;Numéro de canal Channel number;Standard;Largeur de bande Bandwidth" & _
                     ";Fréquence Frequency;Numéro de canal Channel number;Standard;Largeur de bande Bandwidth")
      FormPointageT.DataGridViewTer.CurrentCell = FormPointageT.DataGridViewTer.Rows(0).Cells(0) 'positionnement sur la première cellule du tableau prog
      For i As Integer = 0 To 9
         buff = i.ToString & ";"
         If FormPointageT.DataGridViewTer.Item(cColNomTer, i).Value Is Nothing = False Then
            buff = buff & FormPointageT.DataGridViewTer.Item(cColNomTer, i).Value.ToString & ";" ' Nom de l'émetteur
         Else
            buff = buff & ";"
         End If
         If FormPointageT.DataGridViewTer.Item(cColPlanT, i).Value Is Nothing = False Then
            buff = buff & FormPointageT.DataGridViewTer.Item(cColPlanT, i).Value.ToString & ";" ' Plan de fréquences
         Else
            buff = buff & ";"
         End If

         ' j picks the multiplex: its columns start at cColM1Freq + 4*j, so j = 2 reads columns 10
         ' to 13, multiplex 3.
         For j As Integer = 0 To 3

            If FormPointageT.DataGridViewTer.Item(cColM1Freq + 4 * j, i).Value Is Nothing = False Then
               buff = buff & FormPointageT.DataGridViewTer.Item(cColM1Freq + 4 * j, i).Value.ToString & ";" ' Mutiplex n
            Else
               buff = buff & ";"
            End If
            If FormPointageT.DataGridViewTer.Item(cColM1Canal + 4 * j, i).Value Is Nothing = False Then
               buff = buff & FormPointageT.DataGridViewTer.Item(cColM1Canal + 4 * j, i).Value.ToString & ";" ' Mutiplex n channel
            Else
               buff = buff & ";"
            End If
            If FormPointageT.DataGridViewTer.Item(cColM1Std + 4 * j, i).Value Is Nothing = False Then
               buff = buff & FormPointageT.DataGridViewTer.Item(cColM1Std + 4 * j, i).Value.ToString & ";" ' Mutiplex n standard
            Else
               buff = buff & ";"
            End If
            If FormPointageT.DataGridViewTer.Item(cColM1BW + 4 * j, i).Value Is Nothing = False Then
               buff = buff & FormPointageT.DataGridViewTer.Item(cColM1BW + 4 * j, i).Value.ToString & ";" ' Mutiplex n bandwidth
            Else
               buff = buff & ";"
            End If
         Next
         file.WriteLine(buff)
      Next
   End Sub

   ''' <summary>
   ''' Writes the satellite table the same way: two header lines, with Satellite name in field 1 of
   ''' the second, then 32 rows of number, name, orbital position, orientation and four
   ''' transponders.
   ''' </summary>
   Public Sub EcritCSVSat(ByVal file As StreamWriter)
      Dim buff As String
      file.WriteLine(";;;;Transpondeur n° 1 / Transponder #1;;;;Transpondeur n° 2 / Transponder #2;;;;Transpondeur n° 3 / Transponder #3;;;;Transpondeur n° 4 / Transponder #4")
      file.WriteLine(";Nom du satellite Satellite name;Position orbitale Orbital position;Orientation;Fréquence Frequency;Polarisation Polarization;Standard;Débit symbole Symbol Rate" & _
                     ";Fréquence Frequency;Polarisation Polarization;Standard;Débit symbole Symbol Rate;Fréquence Frequency;Polarisation Polarization;Standard;Débit symbole Symbol Rate" & _
                     ";Fréquence Frequency;Polarisation Polarization;Standard;Débit symbole Symbol Rate")

      FormPointage.DataGridViewSat.CurrentCell = FormPointage.DataGridViewSat.Rows(0).Cells(0) 'positionnement sur la première cellule du tableau prog
      For i As Integer = 0 To 31
         buff = i.ToString & ";"
         If FormPointage.DataGridViewSat.Item(cColNomSat, i).Value Is Nothing = False Then
            buff = buff & FormPointage.DataGridViewSat.Item(cColNomSat, i).Value.ToString & ";" ' Nom du satellite
         Else
            buff = buff & ";"
         End If
         If FormPointage.DataGridViewSat.Item(cColPos, i).Value Is Nothing = False Then
            buff = buff & FormPointage.DataGridViewSat.Item(cColPos, i).Value.ToString & ";" ' Position orbitale
         Else
            buff = buff & ";"
         End If
         If FormPointage.DataGridViewSat.Item(cColOrientation, i).Value Is Nothing = False Then
            buff = buff & FormPointage.DataGridViewSat.Item(cColOrientation, i).Value.ToString & ";" ' Orientation
         Else
            buff = buff & ";"
         End If
         ' Transponder j+1 uses the four columns from cColT1Freq + 4*j; j = 3 gives columns 15 to
         ' 18.
         For j As Integer = 0 To 3
            If FormPointage.DataGridViewSat.Item(cColT1Freq + 4 * j, i).Value Is Nothing = False Then
               buff = buff & FormPointage.DataGridViewSat.Item(cColT1Freq + 4 * j, i).Value.ToString & ";" ' transponder n
            Else
               buff = buff & ";"
            End If
            If FormPointage.DataGridViewSat.Item(cColT1Pol + 4 * j, i).Value Is Nothing = False Then
               buff = buff & FormPointage.DataGridViewSat.Item(cColT1Pol + 4 * j, i).Value.ToString & ";" ' transponder n
            Else
               buff = buff & ";"
            End If
            If FormPointage.DataGridViewSat.Item(cColT1Std + 4 * j, i).Value Is Nothing = False Then
               buff = buff & FormPointage.DataGridViewSat.Item(cColT1Std + 4 * j, i).Value.ToString & ";" ' transponder n
            Else
               buff = buff & ";"
            End If
            If FormPointage.DataGridViewSat.Item(cColT1SR + 4 * j, i).Value Is Nothing = False Then
               buff = buff & FormPointage.DataGridViewSat.Item(cColT1SR + 4 * j, i).Value.ToString & ";" ' transponder n
            Else
               buff = buff & ";"
            End If
         Next
         file.WriteLine(buff)
      Next
   End Sub

   ''' <summary>
   ''' Writes the header with Setup name in field 1, then all 1000 rows, empty ones included, in
   ''' file order rather than grid order: frequency and channel before plan, polarization and band,
   ''' and the standard at field 8. Cell text is written as shown, so a channel may be saved as
   ''' number plus name.
   ''' </summary>
   Public Sub EcritCSVProg(ByVal file As StreamWriter)
      Dim buff As String
      file.WriteLine(";Nom du programme Setup name;Nom du site Place name;Fréquence Frequency;N° de canal Channel #;Plan de fréquences Frequencies map;Polarisation Polarization;Bande LNB LNB band" & _
                     ";Standard;Mode audio Audio mode;Constellation;Largeur de bande Bandwidth;Débit symbole Symbol rate;Intervalle de garde Guard interval;Inversion du spectre Spectrum inversion")
      FormMain.DataGridViewProg.CurrentCell = FormMain.DataGridViewProg.Rows(0).Cells(0) 'positionnement sur la première cellule du tableau prog
      For i As Integer = 0 To cNbProg - 1
         buff = i.ToString & ";"
         If Not FormMain.DataGridViewProg.Item(cColNomProg, i).Value Is Nothing Then buff = buff & FormMain.DataGridViewProg.Item(cColNomProg, i).Value.ToString & ";" Else buff = buff & ";"
         If Not FormMain.DataGridViewProg.Item(cColNomSite, i).Value Is Nothing Then buff = buff & FormMain.DataGridViewProg.Item(cColNomSite, i).Value.ToString & ";" Else buff = buff & ";"
         If Not FormMain.DataGridViewProg.Item(cColFreq, i).Value Is Nothing Then buff = buff & FormMain.DataGridViewProg.Item(cColFreq, i).Value.ToString & ";" Else buff = buff & ";"
         If Not FormMain.DataGridViewProg.Item(cColCanal, i).Value Is Nothing Then buff = buff & FormMain.DataGridViewProg.Item(cColCanal, i).Value.ToString & ";" Else buff = buff & ";"
         If Not FormMain.DataGridViewProg.Item(cColPlanFreq, i).Value Is Nothing Then buff = buff & FormMain.DataGridViewProg.Item(cColPlanFreq, i).Value.ToString & ";" Else buff = buff & ";"
         If Not FormMain.DataGridViewProg.Item(cColPolar, i).Value Is Nothing Then buff = buff & FormMain.DataGridViewProg.Item(cColPolar, i).Value.ToString & ";" Else buff = buff & ";"
         If Not FormMain.DataGridViewProg.Item(cColBande, i).Value Is Nothing Then buff = buff & FormMain.DataGridViewProg.Item(cColBande, i).Value.ToString & ";" Else buff = buff & ";"
         If Not FormMain.DataGridViewProg.Item(cColStd, i).Value Is Nothing Then buff = buff & FormMain.DataGridViewProg.Item(cColStd, i).Value.ToString & ";" Else buff = buff & ";"
         If Not FormMain.DataGridViewProg.Item(cColAudio, i).Value Is Nothing Then buff = buff & FormMain.DataGridViewProg.Item(cColAudio, i).Value.ToString & ";" Else buff = buff & ";"
         If Not FormMain.DataGridViewProg.Item(cColConst, i).Value Is Nothing Then buff = buff & FormMain.DataGridViewProg.Item(cColConst, i).Value.ToString & ";" Else buff = buff & ";"
         If Not FormMain.DataGridViewProg.Item(cColBW, i).Value Is Nothing Then buff = buff & FormMain.DataGridViewProg.Item(cColBW, i).Value.ToString & ";" Else buff = buff & ";"
         If Not FormMain.DataGridViewProg.Item(cColSR, i).Value Is Nothing Then buff = buff & FormMain.DataGridViewProg.Item(cColSR, i).Value.ToString & ";" Else buff = buff & ";"
         If Not FormMain.DataGridViewProg.Item(cColGI, i).Value Is Nothing Then buff = buff & FormMain.DataGridViewProg.Item(cColGI, i).Value.ToString & ";" Else buff = buff & ";"
         If Not FormMain.DataGridViewProg.Item(cColInv, i).Value Is Nothing Then buff = buff & FormMain.DataGridViewProg.Item(cColInv, i).Value.ToString & ";" Else buff = buff & ";"
         file.WriteLine(buff)
      Next
   End Sub

   ''' <summary>
   ''' Writes one list: seven label;value lines whose English labels LitCSV matches, the header with
   ''' Setup number in field 1, then 50 rows. The LstCVS_Begin marker before it is written by the
   ''' caller.
   ''' </summary>
   Public Sub EcritCSVListe(ByVal file As StreamWriter, ByVal liste As Integer)
      Dim buff As String
      buff = "Nom de la liste / List name;" & NameList(liste) & ";"
      file.WriteLine(buff)
      buff = "Fréquence OL1 / LO1 frequency;" & OL1(liste) & ";"
      file.WriteLine(buff)
      buff = "Fréquence OL2 / LO2 frequency;" & OL2(liste) & ";"
      file.WriteLine(buff)
      buff = "Sélection OL / LO setup;" & SelectOL(liste) & ";"
      file.WriteLine(buff)
      buff = "Sélection polarisation / Polarization setup;" & SelectPol(liste) & ";"
      file.WriteLine(buff)
      buff = "Positionneur / Positioner;" & Pos(liste) & ";"
      file.WriteLine(buff)
      buff = "Type LNB;" & TypeLNB(liste) & ";"
      file.WriteLine(buff)
      file.WriteLine(";Numéro de programme Setup number;Switch committed Committed switch;Position Switch committed Committed switch position;Switch uncommitted Uncommitted switch" & _
                     ";Position switch uncommitted  Uncommitted  switch position;Activation DCSS DCSS enabled;Numéro de slot Slot number;Switch SatCR SatCR switch;One Touch;")

      FormMain.DataGridViewLists(liste).CurrentCell = FormMain.DataGridViewLists(liste).Rows(0).Cells(0) 'positionnement sur la première cellule du tableau 
      For i As Integer = 0 To cNbLigne - 1
         buff = i.ToString & ";"
         If FormMain.DataGridViewLists(liste).Item(cColProg, i).Value Is Nothing = False Then buff = buff & FormMain.DataGridViewLists(liste).Item(cColProg, i).Value.ToString & ";" Else buff = buff & ";"
         If FormMain.DataGridViewLists(liste).Item(cColComm, i).Value Is Nothing = False Then buff = buff & FormMain.DataGridViewLists(liste).Item(cColComm, i).Value.ToString & ";" Else buff = buff & ";"
         If FormMain.DataGridViewLists(liste).Item(cColPosComm, i).Value Is Nothing = False Then buff = buff & FormMain.DataGridViewLists(liste).Item(cColPosComm, i).Value.ToString & ";" Else buff = buff & ";"
         If FormMain.DataGridViewLists(liste).Item(cColUncomm, i).Value Is Nothing = False Then buff = buff & FormMain.DataGridViewLists(liste).Item(cColUncomm, i).Value.ToString & ";" Else buff = buff & ";"
         If FormMain.DataGridViewLists(liste).Item(cColPosUncomm, i).Value Is Nothing = False Then buff = buff & FormMain.DataGridViewLists(liste).Item(cColPosUncomm, i).Value.ToString & ";" Else buff = buff & ";"
         ' Long SatCR names are saved in the short form of older files, the reverse of the mapping
         ' in LitCSV, so a file read and saved again keeps the same text.
         If Not FormMain.DataGridViewLists(liste).Item(cColSatCR, i).Value Is Nothing Then ' compatibilité ancien format
            If FormMain.DataGridViewLists(liste).Item(cColSatCR, i).Value.ToString = "SATCR (EN50494)" Then
               buff = buff & "DiSEqC" & ";"
            ElseIf FormMain.DataGridViewLists(liste).Item(cColSatCR, i).Value.ToString = "SCD2 (EN50607)" Then
               buff = buff & "SCD2" & ";"
            ElseIf FormMain.DataGridViewLists(liste).Item(cColSatCR, i).Value.ToString = "SKY (EN50607+)" Then
               buff = buff & "SKY" & ";"
            Else
               buff = buff & FormMain.DataGridViewLists(liste).Item(cColSatCR, i).Value.ToString & ";"
            End If
         Else
            buff = buff & ";"
         End If
         If FormMain.DataGridViewLists(liste).Item(cColSlot, i).Value Is Nothing = False Then buff = buff & FormMain.DataGridViewLists(liste).Item(cColSlot, i).Value.ToString & ";" Else buff = buff & ";"
         If FormMain.DataGridViewLists(liste).Item(cColSW, i).Value Is Nothing = False Then buff = buff & FormMain.DataGridViewLists(liste).Item(cColSW, i).Value.ToString & ";" Else buff = buff & ";"
         If FormMain.DataGridViewLists(liste).Item(cColOneTouch, i).Value Is Nothing = False Then buff = buff & FormMain.DataGridViewLists(liste).Item(cColOneTouch, i).Value.ToString & ";" Else buff = buff & ";"
         file.WriteLine(buff)
      Next
   End Sub

   ''' <summary>
   ''' Writes a full file: PrgCSV_Begin, the program table, then the 20 lists each behind its own
   ''' LstCVS_Begin, which LitCSV counts up from list 0; with all set, the terrestrial and satellite
   ''' tables follow. ok becomes True once the writer is closed without error; any exception shows
   ''' the write error message and sets ok False.
   ''' </summary>
   Public Sub EcritCSV(ByVal filename As String, ByVal all As Boolean, ByRef ok As Boolean)

      Try
         ' The file is replaced, not appended to.
         Dim myStream As New StreamWriter(filename, False, Encoding.Default)
         If Not (filename Is Nothing) Then
            FormMain.Cursor = Cursors.WaitCursor
            myStream.WriteLine("PrgCSV_Begin")
            Call EcritCSVProg(myStream)
            For i As Integer = 0 To cNbListe - 1
               myStream.WriteLine("LstCVS_Begin")
               Call EcritCSVListe(myStream, i)
            Next
            If all Then EcritCSVTer(myStream) ' ecrit le fichier pointage
            If all Then EcritCSVSat(myStream) ' ecrit le fichier satellites
            myStream.Close()
            ok = True
         End If
      Catch Ex As Exception
         MessageBox.Show(My.Resources.MsgErrorWrite)
         ok = False
      End Try
      ' The cursor is reset after both success and failure.
      FormMain.Cursor = Cursors.Default
   End Sub

   ''' <summary>
   ''' Writes only the terrestrial table; with no PrgCSV_Begin in it, LitCSV stops reading after its
   ''' tenth row. Any error shows the write error message.
   ''' </summary>
   Public Sub EcritCSVPointageT(ByVal filename As String)

      Try
         Dim myStream As New StreamWriter(filename, False, Encoding.Default)
         If Not (filename Is Nothing) Then
            FormPointageT.Cursor = Cursors.WaitCursor
            Call EcritCSVTer(myStream)
            myStream.Close()
         End If
      Catch Ex As Exception
         MessageBox.Show(My.Resources.MsgErrorWrite)
      End Try
      FormPointageT.Cursor = Cursors.Default
   End Sub

   ''' <summary>
   ''' Writes only the satellite table; read back, it ends after its 32nd row.
   ''' </summary>
   Public Sub EcritCSVPointage(ByVal filename As String)

      Try
         Dim myStream As New StreamWriter(filename, False, Encoding.Default)
         If Not (filename Is Nothing) Then
            FormPointage.Cursor = Cursors.WaitCursor
            Call EcritCSVSat(myStream)
            myStream.Close()
         End If

      Catch Ex As Exception
         MessageBox.Show(My.Resources.MsgErrorWrite)
      End Try
      FormPointage.Cursor = Cursors.Default
   End Sub
#End Region

#Region "Edition Listes"
   ''' <summary>
   ''' Copies the current list's settings into the main form controls and shows its grid. NoListe is
   ''' clamped first, so -1 becomes 0 and 20 becomes 19. OL1, OL2 and the positioner show an empty
   ''' box when 0 or less.
   ''' </summary>
   Public Sub UpdateList()
      If NoListe < 0 Then NoListe = 0
      If NoListe >= cNbListe Then NoListe = cNbListe - 1
      With FormMain
         .NumericUpDownNumList.Text = NoListe.ToString()
         .TextBoxNameList.Text = NameList(NoListe)
         .ComboBoxLNB.Text = TypeLNB(NoListe)
         If OL1(NoListe) > 0 Then
            .TextBoxOL1.Text = OL1(NoListe).ToString
         Else
            .TextBoxOL1.Text = ""
         End If
         If OL2(NoListe) > 0 Then
            .TextBoxOL2.Text = OL2(NoListe).ToString
         Else
            .TextBoxOL2.Text = ""
         End If
         .ComboBoxSelectOL.Text = SelectOL(NoListe)
         .ComboBoxSelectPol.Text = SelectPol(NoListe)
         If Pos(NoListe) > 0 Then
            .TextBoxPos.Text = Pos(NoListe).ToString
         Else
            .TextBoxPos.Text = ""
         End If
         Dim line As Integer
         Dim nom As String
         Try
            .DataGridViewLists(NoListe).Visible = True
         Catch ex As Exception
         End Try
         ' The program number in the list's current row selects that row in the program grid; an
         ' empty value or a dash selects nothing.
         line = .DataGridViewLists(NoListe).CurrentCell.RowIndex
         nom = .DataGridViewLists(NoListe).Item(cColProg, line).Value.ToString
         ' Row n of the program grid holds program n, because EffaceProg and the program header
         ' fill rows 0 to 999 in order.
         If Not String.IsNullOrEmpty(nom) And Not (String.Compare(nom, "-") = 0) Then .DataGridViewProg.CurrentCell = .DataGridViewProg.Rows(CInt(nom)).Cells(cColProg)
      End With
   End Sub

   ''' <summary>
   ''' Empties the program grid and refills it with 1000 rows whose first cell is the row number as
   ''' text, which UpdateList relies on to find a program's row.
   ''' </summary>
   Public Sub EffaceProg()
      With FormMain
         .DataGridViewProg.Rows.Clear()
         For i As Integer = 0 To cNbProg - 1
            .DataGridViewProg.Rows.Add(New String() {CStr(i)})
         Next
      End With
   End Sub

   ''' <summary>
   ''' Resets one list's settings to empty strings or 0, with an empty LNB type, and refills its
   ''' grid with 50 blank rows; the controls are not refreshed here.
   ''' </summary>
   Public Sub EffaceListe(ByVal list As Integer)
      With FormMain
         NameList(list) = ""
         TypeLNB(list) = ""
         OL1(list) = 0
         OL2(list) = 0
         SelectOL(list) = ""
         SelectPol(list) = ""
         Pos(list) = 0
         .DataGridViewLists(list).Rows.Clear()
         For i As Integer = 0 To cNbLigne - 1
            .DataGridViewLists(list).Rows.Add(New String() {""})
         Next
      End With
   End Sub

   ''' <summary>
   ''' Clears the program grid and all 20 lists, then lets the form repaint.
   ''' </summary>
   Public Sub EffaceProgListes()
      EffaceProg()
      For i As Integer = 0 To cNbListe - 1
         EffaceListe(i)
      Next
      Application.DoEvents()
   End Sub
#End Region

End Module
