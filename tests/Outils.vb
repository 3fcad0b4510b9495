' The modules keep global state and the default forms belong to one thread: one test at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Friend Module Outils

    ''' <summary>
    ''' Opens the main window as the program does (its Load fills the tables) and empties the
    ''' tables that an earlier test filled.
    ''' </summary>
    Function Demarre() As FormMain
        Dim fenetre As FormMain = RENSAREN.My.MyProject.Forms.FormMain
        fenetre.Show()
        fenetre.DataGridViewLists(NoListe).Visible = False
        EffaceProgListes()
        RENSAREN.My.MyProject.Forms.FormPointageT.EffaceTer()
        RENSAREN.My.MyProject.Forms.FormPointage.DataGridViewSat.Rows.Clear()
        RENSAREN.My.MyProject.Forms.FormPointage.DataGridViewSat.Rows.Add(32)
        NoListe = 0
        UpdateList()
        CurrentFile = Nothing
        Return fenetre
    End Function

    ''' <summary>
    ''' Closes the message box that the action opens, as a user would, and tells how many it closed.
    ''' </summary>
    Function FermeMessages(ByVal action As Action) As Integer
        Dim fermees As Integer = 0
        Dim minuterie As New Timer With {.Interval = 300}
        AddHandler minuterie.Tick, Sub()
                                       For Each f As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form))
                                           If f.Modal Then
                                               fermees += 1
                                               f.Close()
                                           End If
                                       Next
                                   End Sub
        minuterie.Start()
        Try
            action()
        Finally
            minuterie.Stop()
        End Try
        Return fermees
    End Function

End Module
