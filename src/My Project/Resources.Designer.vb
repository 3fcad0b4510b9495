Namespace My.Resources

    ''' <summary>
    '''   A strongly-typed resource class, for looking up localized strings, etc.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        ''' <summary>
        '''   Returns the cached ResourceManager instance used by this class.
        ''' </summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("RENSAREN.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        ''' <summary>
        '''   Overrides the current thread's CurrentUICulture property for all
        '''   resource lookups using this strongly typed resource class.
        ''' </summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Help
        ''' </summary>
        Friend ReadOnly Property ToolTipTitle() As String
            Get
                Return ResourceManager.GetString("ToolTipTitle", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Number of the list shown, from 0 to 19.
        ''' </summary>
        Friend ReadOnly Property LabelNumList() As String
            Get
                Return ResourceManager.GetString("LabelNumList", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Name of this list.
        ''' </summary>
        Friend ReadOnly Property LabelNameList() As String
            Get
                Return ResourceManager.GetString("LabelNameList", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Type of LNB used by this list, for example Ku.
        ''' </summary>
        Friend ReadOnly Property TypeLNB() As String
            Get
                Return ResourceManager.GetString("TypeLNB", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Frequency of the first local oscillator of the LNB, in MHz.
        ''' </summary>
        Friend ReadOnly Property LabelOL1() As String
            Get
                Return ResourceManager.GetString("LabelOL1", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Frequency of the second local oscillator of the LNB, in MHz.
        ''' </summary>
        Friend ReadOnly Property LabelOL2() As String
            Get
                Return ResourceManager.GetString("LabelOL2", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to How the receiver chooses the local oscillator.
        ''' </summary>
        Friend ReadOnly Property ComboBoxSelectOL() As String
            Get
                Return ResourceManager.GetString("ComboBoxSelectOL", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to How the receiver chooses the polarization.
        ''' </summary>
        Friend ReadOnly Property ComboBoxSelectPol() As String
            Get
                Return ResourceManager.GetString("ComboBoxSelectPol", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Position of the positioner for this list.
        ''' </summary>
        Friend ReadOnly Property LabelPos() As String
            Get
                Return ResourceManager.GetString("LabelPos", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Show the next list.
        ''' </summary>
        Friend ReadOnly Property ButtonNextList() As String
            Get
                Return ResourceManager.GetString("ButtonNextList", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Show the previous list.
        ''' </summary>
        Friend ReadOnly Property ButtonPreviousList() As String
            Get
                Return ResourceManager.GetString("ButtonPreviousList", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Export to a USB key.
        ''' </summary>
        Friend ReadOnly Property ButtonExport() As String
            Get
                Return ResourceManager.GetString("ButtonExport", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Export the satellite table to a USB key.
        ''' </summary>
        Friend ReadOnly Property ButtonExportSat() As String
            Get
                Return ResourceManager.GetString("ButtonExportSat", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Program table: one program a row.
        ''' </summary>
        Friend ReadOnly Property DataGridViewProg() As String
            Get
                Return ResourceManager.GetString("DataGridViewProg", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Rows of this list: the program and its switch settings.
        ''' </summary>
        Friend ReadOnly Property DataGridViewLists() As String
            Get
                Return ResourceManager.GetString("DataGridViewLists", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Terrestrial pointing table: one transmitter a row, with up to four multiplexes.
        ''' </summary>
        Friend ReadOnly Property DataGridViewTer() As String
            Get
                Return ResourceManager.GetString("DataGridViewTer", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Satellite pointing table: one satellite a row, with up to four transponders.
        ''' </summary>
        Friend ReadOnly Property DataGridViewSat() As String
            Get
                Return ResourceManager.GetString("DataGridViewSat", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Mail address of the sender.
        ''' </summary>
        Friend ReadOnly Property LabelFrom() As String
            Get
                Return ResourceManager.GetString("LabelFrom", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Mail address of the recipient.
        ''' </summary>
        Friend ReadOnly Property LabelTo() As String
            Get
                Return ResourceManager.GetString("LabelTo", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to SMTP server that sends the mail.
        ''' </summary>
        Friend ReadOnly Property LabelSMTP() As String
            Get
                Return ResourceManager.GetString("LabelSMTP", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Subject of the mail.
        ''' </summary>
        Friend ReadOnly Property LabelObjet() As String
            Get
                Return ResourceManager.GetString("LabelObjet", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Text of the mail.
        ''' </summary>
        Friend ReadOnly Property LabelMessage() As String
            Get
                Return ResourceManager.GetString("LabelMessage", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Send the mail.
        ''' </summary>
        Friend ReadOnly Property ButtonEnvoi() As String
            Get
                Return ResourceManager.GetString("ButtonEnvoi", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to No CONF folder was found on the USB key.
        ''' </summary>
        Friend ReadOnly Property MsgNoDirectoryFound() As String
            Get
                Return ResourceManager.GetString("MsgNoDirectoryFound", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Import from USB
        ''' </summary>
        Friend ReadOnly Property MsgImportUsb() As String
            Get
                Return ResourceManager.GetString("MsgImportUsb", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Insert a USB key, then click OK.
        ''' </summary>
        Friend ReadOnly Property MsgInsertUsb() As String
            Get
                Return ResourceManager.GetString("MsgInsertUsb", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Export done to 
        ''' </summary>
        Friend ReadOnly Property MsgUSBOK() As String
            Get
                Return ResourceManager.GetString("MsgUSBOK", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to The export to the USB key failed.
        ''' </summary>
        Friend ReadOnly Property MsgUSBFail() As String
            Get
                Return ResourceManager.GetString("MsgUSBFail", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Export to USB
        ''' </summary>
        Friend ReadOnly Property MsgExportUSB() As String
            Get
                Return ResourceManager.GetString("MsgExportUSB", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to The file could not be written.
        ''' </summary>
        Friend ReadOnly Property MsgErrorWrite() As String
            Get
                Return ResourceManager.GetString("MsgErrorWrite", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to The mail was sent.
        ''' </summary>
        Friend ReadOnly Property MsgMailSent() As String
            Get
                Return ResourceManager.GetString("MsgMailSent", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to The mail was not sent: 
        ''' </summary>
        Friend ReadOnly Property MsgMailFail() As String
            Get
                Return ResourceManager.GetString("MsgMailFail", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
