''' <summary>
''' Builds four balloon tooltip sets, one per form, each kept in its own module-level ToolTip so it
''' lasts as long as the application. Each Make routine sets the timing and style once, then
''' attaches resource text to the controls of one form. A label and its input box share the same
''' text, so hovering over either shows the same help. The routines are independent and can run
''' whenever their form is set up. Calling one again overwrites the text already set on the same
''' controls.
''' </summary>
Module Tip
    ''' <summary>
    ''' Each form gets its own ToolTip, so one form's settings and texts never reach another form,
    ''' and each set can be rebuilt on its own.
    ''' </summary>
    Private ToolTipMain As New ToolTip
    Private ToolTipTer As New ToolTip
    Private ToolTipSat As New ToolTip
    Private ToolTipMail As New ToolTip
    Public Sub MakeToolTipMain()
        With ToolTipMain
            .ToolTipIcon = ToolTipIcon.Info
            .IsBalloon = True
            .UseAnimation = True
            .UseFading = True
            ' With ShowAlways off, tips appear only while the owning form is the active window.
            .ShowAlways = False
            ' Timings are in milliseconds: a balloon appears after 2 seconds of hovering and stays
            ' for 5 seconds. Moving to a neighbouring control shows its tip after 0.5 seconds.
            .AutoPopDelay = 5000
            .InitialDelay = 2000
            .ReshowDelay = 500
            .ToolTipTitle = My.Resources.ToolTipTitle
            .SetToolTip(FormMain.LabelNumList, My.Resources.LabelNumList)
            .SetToolTip(FormMain.NumericUpDownNumList, My.Resources.LabelNumList)
            .SetToolTip(FormMain.LabelNameList, My.Resources.LabelNameList)
            .SetToolTip(FormMain.TextBoxNameList, My.Resources.LabelNameList)
            .SetToolTip(FormMain.ComboBoxLNB, My.Resources.TypeLNB)
            .SetToolTip(FormMain.LabelOL1, My.Resources.LabelOL1)
            .SetToolTip(FormMain.TextBoxOL1, My.Resources.LabelOL1)
            .SetToolTip(FormMain.LabelOL2, My.Resources.LabelOL2)
            .SetToolTip(FormMain.TextBoxOL2, My.Resources.LabelOL2)
            .SetToolTip(FormMain.ComboBoxSelectOL, My.Resources.ComboBoxSelectOL)
            .SetToolTip(FormMain.LabelSelectOL, My.Resources.ComboBoxSelectOL)
            .SetToolTip(FormMain.ComboBoxSelectPol, My.Resources.ComboBoxSelectPol)
            .SetToolTip(FormMain.LabelSelectPol, My.Resources.ComboBoxSelectPol)
            .SetToolTip(FormMain.LabelPos, My.Resources.LabelPos)
            .SetToolTip(FormMain.TextBoxPos, My.Resources.LabelPos)
            .SetToolTip(FormMain.ButtonNextList, My.Resources.ButtonNextList)
            .SetToolTip(FormMain.ButtonPreviousList, My.Resources.ButtonPreviousList)
            .SetToolTip(FormMain.ButtonExport, My.Resources.ButtonExport)
            .SetToolTip(FormMain.DataGridViewProg, My.Resources.DataGridViewProg)

            ' One tip per list grid, for indexes 0 to cNbListe - 1, so DataGridViewLists must hold
            ' at least cNbListe grids. A cNbListe of 0 attaches none.
            For n As Integer = 0 To cNbListe - 1
                .SetToolTip(FormMain.DataGridViewLists(n), My.Resources.DataGridViewLists)
            Next

        End With

    End Sub

    Public Sub MakeToolTipTer()
        With ToolTipTer
            .ToolTipIcon = ToolTipIcon.Info
            .IsBalloon = True
            .UseAnimation = True
            .UseFading = True
            .ShowAlways = False
            .AutoPopDelay = 5000
            .InitialDelay = 2000
            .ReshowDelay = 500
            .ToolTipTitle = My.Resources.ToolTipTitle

            .SetToolTip(FormPointageT.DataGridViewTer, My.Resources.DataGridViewTer)
            .SetToolTip(FormPointageT.ButtonExport, My.Resources.ButtonExport)
        End With
    End Sub

    Public Sub MakeToolTipSat()
        With ToolTipSat
            .ToolTipIcon = ToolTipIcon.Info
            .IsBalloon = True
            .UseAnimation = True
            .UseFading = True
            .ShowAlways = False
            .AutoPopDelay = 5000
            .InitialDelay = 2000
            .ReshowDelay = 500
            .ToolTipTitle = My.Resources.ToolTipTitle

            .SetToolTip(FormPointage.DataGridViewSat, My.Resources.DataGridViewSat)
            ' The export button here gets ButtonExportSat text rather than the shared ButtonExport
            ' text used on FormMain and FormPointageT.
            .SetToolTip(FormPointage.ButtonExport, My.Resources.ButtonExportSat)
        End With
    End Sub

    Public Sub MakeToolTipMail()
        With ToolTipMail
            ' No ToolTipIcon is set here, so the mail balloons keep the ToolTip default icon.
            .IsBalloon = True
            .UseAnimation = True
            .UseFading = True
            .ShowAlways = False
            .AutoPopDelay = 5000
            .InitialDelay = 2000
            .ReshowDelay = 500
            .ToolTipTitle = My.Resources.ToolTipTitle

            .SetToolTip(FormMail.LabelFrom, My.Resources.LabelFrom)
            .SetToolTip(FormMail.TextBoxFrom, My.Resources.LabelFrom)
            .SetToolTip(FormMail.LabelTo, My.Resources.LabelTo)
            .SetToolTip(FormMail.TextBoxTo, My.Resources.LabelTo)
            .SetToolTip(FormMail.LabelSMTP, My.Resources.LabelSMTP)
            .SetToolTip(FormMail.TextBoxSMTP, My.Resources.LabelSMTP)
            .SetToolTip(FormMail.LabelObjet, My.Resources.LabelObjet)
            .SetToolTip(FormMail.TextBoxObjet, My.Resources.LabelObjet)
            .SetToolTip(FormMail.LabelMessage, My.Resources.LabelMessage)
            .SetToolTip(FormMail.TextBoxMessage, My.Resources.LabelMessage)
            .SetToolTip(FormMail.ButtonEnvoi, My.Resources.ButtonEnvoi)
        End With
    End Sub

End Module
