' Builds the option list for the diagnostics show installation report, with the same six options
' as the other show reports. Every entry is visible at once rather than selected singly, and the
' collection is flagged as the end of its branch. One local variable is reused: it is assigned a
' New MyCommandItem before each entry, given its switch, control, colour and syntax position, and
' stored at the slot that equals its Index. Help comes last and uses the help background colour
' rather than the group colour.
Option Strict Off
Option Explicit On
Module RemoteAccess_Diagnostics_Show_Installation
    ''
    '' Name:      InitializeNetshRemoteAccessDiagnosticsShowInstallationData
    ''
    '' Purpose:   Initializes command data.
    ''
    '' Input:     None
    ''
    '' Returns:   The initialized command item collection
    ''
    Public Function InitializeNetshRemoteAccessDiagnosticsShowInstallationData() As MyCommandItemCollection
        With InitializeNetshRemoteAccessDiagnosticsShowInstallationData
            ' Count comes first because ReDim derives the bound from it: 6 - 1 = 5, which gives
            ' slots 0 to 5.
            .Count = 6
            ReDim .Item(.Count - 1)
            ' Selector levels set this True to allow one choice, but here it is False, so the data
            ' is not limited to the selected item.
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh RemoteAccess Diagnostics Show Installation"

            Dim iterativeCommand As MyCommandItem

            ' Each entry begins from New, so nothing set on the previous entry is carried over.
            iterativeCommand = New MyCommandItem
            iterativeCommand.Index = 0
            iterativeCommand.DisplayName = "Type"
            iterativeCommand.Switch = "type="
            iterativeCommand.InputControlType = InputControlTypeEnum.ComboBox
            ' Declaring two choices before the ReDim gives indices 0 and 1, for file and email.
            iterativeCommand.ComboBoxItems.Count = 2

            ReDim iterativeCommand.ComboBoxItems.Item(iterativeCommand.ComboBoxItems.Count - 1)

            iterativeCommand.ComboBoxItems.Item(0).DisplayName = "File"
            iterativeCommand.ComboBoxItems.Item(0).Switch = "file"
            iterativeCommand.ComboBoxItems.Item(1).DisplayName = "Email"
            iterativeCommand.ComboBoxItems.Item(1).Switch = "email"
            iterativeCommand.AutoQuote = True
            ' Only type and destination are marked IsRequired in this list.
            iterativeCommand.IsRequired = True
            iterativeCommand.ConcatenateTextValueToPrevText = True
            iterativeCommand.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Position 7 is the first after the selector's 6, and each following entry adds one,
            ' up to 12 for help.
            iterativeCommand.SyntaxPosition = 7
            .Item(0) = iterativeCommand


            iterativeCommand = New MyCommandItem
            iterativeCommand.Index = 1
            iterativeCommand.DisplayName = "Destination"
            iterativeCommand.Switch = "destination="
            iterativeCommand.InputControlType = InputControlTypeEnum.TextBox
            ' The destination text box is linked to a file-save browse dialog type.
            iterativeCommand.BrowseDialogType = BrowseDialogTypeStruct.FileSave
            iterativeCommand.AutoQuote = True
            iterativeCommand.IsRequired = True
            iterativeCommand.ConcatenateTextValueToPrevText = True
            iterativeCommand.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            iterativeCommand.SyntaxPosition = 8
            .Item(1) = iterativeCommand

            iterativeCommand = New MyCommandItem
            iterativeCommand.Index = 2
            iterativeCommand.DisplayName = "Compression"
            iterativeCommand.Switch = "compression="
            iterativeCommand.InputControlType = InputControlTypeEnum.ComboBox
            ' Compression and verbose use the shared enabledDisabledCombo_ list.
            iterativeCommand.ComboBoxItems = enabledDisabledCombo_
            iterativeCommand.AutoQuote = True
            iterativeCommand.ConcatenateTextValueToPrevText = True
            iterativeCommand.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            iterativeCommand.SyntaxPosition = 9
            .Item(2) = iterativeCommand

            iterativeCommand = New MyCommandItem
            iterativeCommand.Index = 3
            iterativeCommand.DisplayName = "Hours"
            iterativeCommand.Switch = "hours="
            iterativeCommand.InputControlType = InputControlTypeEnum.TextBox
            iterativeCommand.AutoQuote = True
            iterativeCommand.ConcatenateTextValueToPrevText = True
            iterativeCommand.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            iterativeCommand.SyntaxPosition = 10
            .Item(3) = iterativeCommand

            iterativeCommand = New MyCommandItem
            iterativeCommand.Index = 4
            iterativeCommand.DisplayName = "Verbose"
            iterativeCommand.Switch = "verbose="
            iterativeCommand.InputControlType = InputControlTypeEnum.ComboBox
            iterativeCommand.ComboBoxItems = enabledDisabledCombo_
            iterativeCommand.AutoQuote = True
            iterativeCommand.ConcatenateTextValueToPrevText = True
            iterativeCommand.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            iterativeCommand.SyntaxPosition = 11
            .Item(4) = iterativeCommand

            iterativeCommand = New MyCommandItem
            iterativeCommand.Index = 5
            iterativeCommand.DisplayName = "Help"
            iterativeCommand.Switch = "/?"
            iterativeCommand.ExecuteOnDBLClick = True
            iterativeCommand.PermanentBgColor = globalHelpItemBackgroundColoR_
            iterativeCommand.IsHelpItem = True
            iterativeCommand.SyntaxPosition = 12
            .Item(5) = iterativeCommand

        End With
    End Function
End Module
