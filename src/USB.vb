''' <summary>
''' Moves configuration CSV files between the application and a removable drive. Each routine uses
''' the first ready removable drive it finds. While none is found, it asks the user to insert one
''' and scans again each time OK is pressed. Import reads every CSV under the drive's CONF folder
''' through CsvIO into freshly cleared data, then shows the forms. Each of the three exports writes
''' one file twice, inside CONF and at the drive root, through the matching CsvIO writer.
''' </summary>
Module USB
    Public Sub ImportUSB()
        Dim USB As String
        Dim SubDirectoryLocation As String
        USB = ""
        SubDirectoryLocation = ""

        ' USB becomes non-empty as soon as a ready removable drive is seen, so the While repeats
        ' only when a scan found none and the user pressed OK.
        While (USB = "")
            Dim d As IO.DriveInfo
            For Each d In My.Computer.FileSystem.Drives
                ' Drives are checked in the order Drives returns them. The first ready removable
                ' one without a CONF folder ends the import with a warning, even if a later drive
                ' has one.
                If d.DriveType = IO.DriveType.Removable And d.IsReady Then
                    USB = d.Name
                    SubDirectoryLocation = My.Computer.FileSystem.CombinePath(USB, "CONF")
                    If Not My.Computer.FileSystem.DirectoryExists(SubDirectoryLocation) Then
                        MessageBox.Show(My.Resources.MsgNoDirectoryFound, My.Resources.MsgImportUsb, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Exit Sub
                    End If

                    Dim SousRep() As String
                    ' Windows matches folder names without regard to case, so a folder named conf
                    ' also counts; SousRep(0) is that folder.
                    SousRep = IO.Directory.GetDirectories(d.Name, "CONF", IO.SearchOption.TopDirectoryOnly)
                    If SousRep.Length > 0 Then
                        Dim FichierCSV() As String
                        ' The search runs from CONF through its subfolders, so the rest of the
                        ' drive is not read. The path filter below keeps only files under CONF.
                        FichierCSV = IO.Directory.GetFiles(SousRep(0), "*.CSV", IO.SearchOption.AllDirectories)
                        ' Old data is cleared only when at least one CSV exists, so a CONF folder
                        ' with no CSV leaves the current lists untouched.
                        If FichierCSV.Length > 0 Then

                            Dim NomDuFichier As String
                            CsvIO.EffaceProgListes()
                            FormPointageT.EffaceTer()
                            ' Files are read one after another into the cleared data, in the order
                            ' GetFiles returns them.
                            For Each NomDuFichier In FichierCSV
                                If InStr(NomDuFichier, ":\CONF\") Then
                                    CsvIO.LitCSV(NomDuFichier)
                                End If
                            Next
                            Try
                                ' Hides the grid of the list shown before the import. If NoListe
                                ' is outside the grid array, the exception is swallowed and the
                                ' import goes on.
                                FormMain.DataGridViewLists(CsvIO.NoListe).Visible = False
                            Catch ex As Exception

                            End Try
                            ' Setting NoListe to 0 before UpdateList makes the first list the
                            ' current one after an import.
                            CsvIO.NoListe = 0
                            CsvIO.UpdateList()
                            FormPointageT.Visible = True
                            FormPointage.Visible = True
                            ' The two pointage forms are shown first, then FormMain is raised
                            ' above them.
                            FormMain.BringToFront()
                            Exit Sub
                        End If
                    End If

                End If
            Next
            Dim Reponse As DialogResult
            Reponse = MessageBox.Show(My.Resources.MsgInsertUsb, My.Resources.MsgImportUsb, MessageBoxButtons.OKCancel, MessageBoxIcon.Warning)
            If Reponse <> DialogResult.OK Then
                Exit Sub
            End If
        End While
    End Sub

    Public Sub ExportUSB()
        Dim USB As String
        Dim SubDirectoryLocation As String
        USB = ""
        SubDirectoryLocation = ""
        Dim ok As Boolean

        Try
            While (USB = "")
                Dim d As IO.DriveInfo
                For Each d In My.Computer.FileSystem.Drives
                    If d.DriveType = IO.DriveType.Removable And d.IsReady Then
                        USB = d.Name
                        SubDirectoryLocation = My.Computer.FileSystem.CombinePath(USB, "CONF")
                        ' CreateDirectory does nothing if CONF already exists, so repeated exports
                        ' reuse the folder.
                        My.Computer.FileSystem.CreateDirectory(SubDirectoryLocation)
                        SubDirectoryLocation = My.Computer.FileSystem.CombinePath(SubDirectoryLocation, "Conf.csv")

                        ' The same data is written twice. For drive E:\, the files are
                        ' E:\CONF\Conf.csv and then E:\Conf.csv.
                        CsvIO.EcritCSV(SubDirectoryLocation, False, ok)

                        SubDirectoryLocation = My.Computer.FileSystem.CombinePath(USB, "Conf.csv")

                        CsvIO.EcritCSV(SubDirectoryLocation, False, ok)
                        ' Only the ok value left after the root-folder write picks the message.
                        ' The success text has the drive name appended, for example E:\.
                        If ok Then
                            MessageBox.Show(My.Resources.msgUSBOK + USB)
                        Else
                            MessageBox.Show(My.Resources.msgUSBFail)
                        End If
                        Exit Sub
                    End If
                Next
                Dim Reponse As DialogResult
                Reponse = MessageBox.Show(My.Resources.MsgInsertUsb, My.Resources.MsgExportUSB, MessageBoxButtons.OKCancel, MessageBoxIcon.Warning)
                If Reponse <> DialogResult.OK Then
                    Exit Sub
                End If
            End While
        Catch ex As Exception
            ' Any exception in the scan or the writes ends up here: the failure text is shown and
            ' FormMain's cursor is set back to the default.
            MessageBox.Show(My.Resources.MsgUSBFail)
            FormMain.Cursor = Cursors.Default
        End Try

    End Sub

    Public Sub ExportUSBTer()
        Dim USB As String
        Dim SubDirectoryLocation As String
        USB = ""
        SubDirectoryLocation = ""


        Try
            While (USB = "")
                Dim d As IO.DriveInfo
                For Each d In My.Computer.FileSystem.Drives
                    If d.DriveType = IO.DriveType.Removable And d.IsReady Then
                        USB = d.Name
                        SubDirectoryLocation = My.Computer.FileSystem.CombinePath(USB, "CONF")
                        My.Computer.FileSystem.CreateDirectory(SubDirectoryLocation)
                        SubDirectoryLocation = My.Computer.FileSystem.CombinePath(SubDirectoryLocation, "Ter.csv")

                        ' Ter.csv goes to CONF and then to the drive root, like Conf.csv in
                        ' ExportUSB.
                        CsvIO.EcritCSVPointageT(SubDirectoryLocation)

                        SubDirectoryLocation = My.Computer.FileSystem.CombinePath(USB, "Ter.csv")

                        CsvIO.EcritCSVPointageT(SubDirectoryLocation)

                        ' No success flag is checked, so success is reported unless a write
                        ' throws, in which case the Catch below runs.
                        MessageBox.Show(My.Resources.msgUSBOK + USB)
                        Exit Sub
                    End If
                Next
                Dim Reponse As DialogResult
                Reponse = MessageBox.Show(My.Resources.MsgInsertUsb, My.Resources.MsgExportUSB, MessageBoxButtons.OKCancel, MessageBoxIcon.Warning)
                If Reponse <> DialogResult.OK Then
                    Exit Sub
                End If
            End While
        Catch ex As Exception
            MessageBox.Show(My.Resources.MsgUSBFail)
            FormMain.Cursor = Cursors.Default
        End Try

    End Sub

    Public Sub ExportUSBSat()
        Dim USB As String
        Dim SubDirectoryLocation As String
        USB = ""
        SubDirectoryLocation = ""

        Try
            While (USB = "")
                Dim d As IO.DriveInfo
                For Each d In My.Computer.FileSystem.Drives
                    If d.DriveType = IO.DriveType.Removable And d.IsReady Then
                        USB = d.Name
                        SubDirectoryLocation = My.Computer.FileSystem.CombinePath(USB, "CONF")
                        My.Computer.FileSystem.CreateDirectory(SubDirectoryLocation)
                        SubDirectoryLocation = My.Computer.FileSystem.CombinePath(SubDirectoryLocation, "Sat.csv")

                        ' The same two-place write as ExportUSBTer, with Sat.csv written by
                        ' EcritCSVPointage.
                        CsvIO.EcritCSVPointage(SubDirectoryLocation)

                        SubDirectoryLocation = My.Computer.FileSystem.CombinePath(USB, "Sat.csv")

                        CsvIO.EcritCSVPointage(SubDirectoryLocation)

                        MessageBox.Show(My.Resources.msgUSBOK + USB)
                        Exit Sub
                    End If
                Next
                Dim Reponse As DialogResult
                Reponse = MessageBox.Show(My.Resources.MsgInsertUsb, My.Resources.MsgExportUSB, MessageBoxButtons.OKCancel, MessageBoxIcon.Warning)
                If Reponse <> DialogResult.OK Then
                    Exit Sub
                End If
            End While
        Catch ex As Exception
            ' As in the other exports, the user sees only the failure message; the exception
            ' itself is neither shown nor kept.
            MessageBox.Show(My.Resources.MsgUSBFail)
            FormMain.Cursor = Cursors.Default
        End Try

    End Sub

End Module
