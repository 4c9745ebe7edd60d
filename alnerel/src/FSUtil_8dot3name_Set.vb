Option Strict On
Option Explicit On

Imports Microsoft.Win32

Module FSUtil_8dot3name_Set
    ''' <summary>
    ''' Builds the option list for the set subcommand: a mode list, an optional volume path and a
    ''' per-volume flag, in that syntax order.
    ''' </summary>
    Public Function InitializeFSUtil8dot3nameSetData() As MyCommandItemCollection
        'behavior set
        '-------------
        'The 8.3 names are modified when the files are renamed or moved into a new path. Two modes are currently supported for 8.3 name modification; both can be modified whenever new files are created on a volume:
        'Mode 0 sets Volume modification enabled for all volumes on a system.
        'Mode 1 sets Volume modification disabled for all volumes on a system.
        'Mode 2 sets Volume modification per volume basis to be enabled or disabled.
        'Mode 3 sets Volume modification to be disabled for all volumes except the system volume.
        '
        'If new files are created on an NTFS volume with 8.3 name generation disabled, the files will not have 8.3 filenames but will otherwise behave as expected.
        '
        'If 8.3 name generation is re-enabled at a later time, 8.3 names will be generated for the new files. Though the content of the new files is unaffected, they may have 8.3 filenames which did not appear in the directory listing until generation of 8.3 filenames was re-enabled.

        With InitializeFSUtil8dot3nameSetData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim tcVAR As New MyCommandItem
            Dim tiITEM As Integer = -1
            Dim tiSYNTAXITEM As Integer
            tiSYNTAXITEM = globalNextSyntaxPosition_

            tcVAR = InitializeMyCommandItem()
            tiITEM = tiITEM + 1
            tiSYNTAXITEM = tiSYNTAXITEM + 1

            With tcVAR
                .Index = tiITEM
                ' No Switch is set, so this item contributes only the selected mode value.
                .DisplayName = "Update registry value"
                .InputControlType = InputControlTypeEnum.ComboBox
                .AutoQuote = True

                ' Each list starts with IncrementComboIndex(True, True) and passes
                ' IncrementComboIndex(False, False) for every entry. Keep that pattern when adding
                ' entries.
                Call IncrementComboIndex(True, True)

                ' Each label is paired with its mode value in the same call. Moving an entry in
                ' the list does not change the value it sends.
                Call SetComboBoxData(.ComboBoxItems, "Enable 8dot3 name creation on all volumes on the system", "0", IncrementComboIndex(False, False))
                Call SetComboBoxData(.ComboBoxItems, "Disable 8dot3 name creation on all volumes on the system", "1", IncrementComboIndex(False, False))
                Call SetComboBoxData(.ComboBoxItems, "Set 8dot3 name creation on a per volume basis", "2", IncrementComboIndex(False, False))
                Call SetComboBoxData(.ComboBoxItems, "Disable 8dot3 name creation on all volumes except the system volume", "3", IncrementComboIndex(False, False))

                .ForceTextValueColorToSwitchColor = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = tiSYNTAXITEM
            End With
            ReDim Preserve .Item(tiITEM)
            .Item(tiITEM) = tcVAR


            tcVAR = InitializeMyCommandItem()
            tiITEM = tiITEM + 1
            tiSYNTAXITEM = tiSYNTAXITEM + 1

            With tcVAR
                .Index = tiITEM
                ' Not marked required, so a mode can be sent without a volume.
                .DisplayName = "Volume path"
                .Switch = ""
                .InputControlType = InputControlTypeEnum.TextBox
                .BrowseDialogType = BrowseDialogTypeStruct.Folder
                .AutoQuote = True

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = tiSYNTAXITEM
            End With
            ReDim Preserve .Item(tiITEM)
            .Item(tiITEM) = tcVAR


            tcVAR = InitializeMyCommandItem()
            tiITEM = tiITEM + 1
            tiSYNTAXITEM = tiSYNTAXITEM + 1

            With tcVAR
                .Index = tiITEM
                ' Values 0 and 1 here apply to the single volume given above, so this item must
                ' stay after the path.
                .DisplayName = "Volume's on disk flag"
                .InputControlType = InputControlTypeEnum.ComboBox
                .AutoQuote = True

                Call IncrementComboIndex(True, True)

                Call SetComboBoxData(.ComboBoxItems, "Enable 8dot3 name creation on specified volume", "0", IncrementComboIndex(False, False))
                Call SetComboBoxData(.ComboBoxItems, "Disable 8dot3 name creation on specified volume", "1", IncrementComboIndex(False, False))

                .ForceTextValueColorToSwitchColor = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = tiSYNTAXITEM
            End With
            ReDim Preserve .Item(tiITEM)
            .Item(tiITEM) = tcVAR


            'HELP item
            Dim tcHELP As New MyCommandItem
            tiITEM = tiITEM + 1
            tiSYNTAXITEM = tiSYNTAXITEM + 1

            With tcHELP
                .Index = tiITEM
                .DisplayName = "Help"
                .Switch = ""
                .ExecuteOnDBLClick = True

                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = tiSYNTAXITEM
            End With
            ReDim Preserve .Item(tiITEM)
            .Item(tiITEM) = tcHELP
            ' Count is 4: three options plus Help.
            .Count = tiITEM + 1

        End With

    End Function
End Module
