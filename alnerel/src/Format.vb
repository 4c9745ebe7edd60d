' Builds the fixed eighteen-entry option list for the format command. It holds a required volume
' path, file-system and UDF-version choices, free-text fields for sizes and counts, flag
' checkboxes and a help entry. Unlike the counter-based lists, the Item array and Count are sized
' once up front, and each entry's slot, Index and SyntaxPosition are written as literals. Several
' entries carry DependencyPolicies strings that name the combined switch text of another entry,
' such as the File System choice. Those strings and the combo values they point at must therefore
' be kept in step.
Imports WizControlsNamespace
Imports System.Drawing

Module Format


    Public Function InitializeFormatData() As MyCommandItemCollection


        Dim TempFormatCollection As MyCommandItemCollection
        ' Count and the array bound must agree: ReDim Item(17) makes slots 0 through 17, which is
        ' the 18 that Count reports. Adding an entry means raising both and renumbering every
        ' later slot.
        TempFormatCollection.Count = 18
        ReDim TempFormatCollection.Item(17)
        TempFormatCollection.ExtractDataOfSelectedItemOnly = False
        TempFormatCollection.IsEndOfBranch = True
        TempFormatCollection.CurrentlySelectedItemIndex = -1
        Dim TempFormatItem As MyCommandItem

        TempFormatItem = New MyCommandItem()


        ' Every entry here keeps SyntaxPosition equal to Index plus 2, from Volume at 0 and 2 up
        ' to Help at 17 and 19. These positions are fixed and do not read
        ' globalNextSyntaxPosition_.
        TempFormatItem.Index = 0
        TempFormatItem.DisplayName = "Volume"
        TempFormatItem.InputControlType = InputControlTypeEnum.TextBox
        TempFormatItem.AutoQuote = True
        TempFormatItem.BrowseDialogType = BrowseDialogTypeStruct.Folder
        ' Volume is the only entry in this list marked IsRequired.
        TempFormatItem.IsRequired = True
        TempFormatItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_


        TempFormatItem.SyntaxPosition = 2
        TempFormatCollection.Item(0) = TempFormatItem


        Dim FileSystem As MyCommandItem = New MyCommandItem()

        FileSystem.Index = 1
        FileSystem.DisplayName = "File System"
        FileSystem.Switch = "/FS:"
        FileSystem.InputControlType = InputControlTypeEnum.ComboBox
        ' ReDim Item(5) gives six slots, matching Count 6 and the six file systems filled in
        ' below; each one's DisplayName and Switch hold the same text.
        ReDim FileSystem.ComboBoxItems.Item(5)
        FileSystem.ComboBoxItems.Count = 6

        FileSystem.ComboBoxItems.Item(0).DisplayName = "FAT"
        FileSystem.ComboBoxItems.Item(0).Switch = "FAT"


        FileSystem.ComboBoxItems.Item(1).DisplayName = "FAT32"
        FileSystem.ComboBoxItems.Item(1).Switch = "FAT32"


        FileSystem.ComboBoxItems.Item(2).DisplayName = "exFAT"
        FileSystem.ComboBoxItems.Item(2).Switch = "exFAT"

        FileSystem.ComboBoxItems.Item(3).DisplayName = "UDF"
        FileSystem.ComboBoxItems.Item(3).Switch = "UDF"

        FileSystem.ComboBoxItems.Item(4).DisplayName = "NTFS"
        FileSystem.ComboBoxItems.Item(4).Switch = "NTFS"


        FileSystem.ComboBoxItems.Item(5).DisplayName = "ReFS"
        FileSystem.ComboBoxItems.Item(5).Switch = "ReFS"


        ' Later dependency strings use forms such as /FS:NTFS, which is this entry's /FS: switch
        ' followed by one of its combo Switch values. Renaming a value here therefore breaks the
        ' entries that point at it.
        FileSystem.ConcatenateTextValueToPrevText = True
        FileSystem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        FileSystem.SyntaxPosition = 3
        TempFormatCollection.Item(1) = FileSystem



        Dim VolumeLabel As MyCommandItem = New MyCommandItem()

        VolumeLabel.Index = 2
        VolumeLabel.DisplayName = "Volume Label"
        VolumeLabel.Switch = "/V:"
        VolumeLabel.InputControlType = InputControlTypeEnum.TextBox
        ' Unlike Volume, AutoQuote is not set on this entry or on any later text entry.
        VolumeLabel.ConcatenateTextValueToPrevText = True
        VolumeLabel.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        VolumeLabel.SyntaxPosition = 4
        TempFormatCollection.Item(2) = VolumeLabel

        Dim QuickFormat As MyCommandItem = New MyCommandItem()

        QuickFormat.Index = 3
        QuickFormat.DisplayName = "Quick Format"
        ' Checkbox entries such as this one carry a complete switch and leave
        ' ConcatenateTextValueToPrevText unset.
        QuickFormat.Switch = "/Q"
        QuickFormat.InputControlType = InputControlTypeEnum.CheckBox
        QuickFormat.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        QuickFormat.SyntaxPosition = 5
        TempFormatCollection.Item(3) = QuickFormat

        Dim CompressFiles As MyCommandItem = New MyCommandItem()

        CompressFiles.Index = 4
        CompressFiles.DisplayName = "Compress Files"
        CompressFiles.Switch = "/C"
        ' Points at the File System entry's combined /FS:NTFS form. The same string is repeated on
        ' UseLargeSizeFileRecords, and on Go together with /FS:ReFS.
        CompressFiles.DependencyPolicies = "/FS:NTFS^1~2"
        CompressFiles.InputControlType = InputControlTypeEnum.CheckBox
        CompressFiles.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        CompressFiles.SyntaxPosition = 6
        TempFormatCollection.Item(4) = CompressFiles

        Dim ForcefulVolumeDismount As MyCommandItem = New MyCommandItem()

        ForcefulVolumeDismount.Index = 5
        ForcefulVolumeDismount.DisplayName = "Forceful Volume Dismount"
        ForcefulVolumeDismount.Switch = "/X"
        ForcefulVolumeDismount.InputControlType = InputControlTypeEnum.CheckBox
        ForcefulVolumeDismount.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        ForcefulVolumeDismount.SyntaxPosition = 7
        TempFormatCollection.Item(5) = ForcefulVolumeDismount

        Dim FormatUDFVersion As MyCommandItem

        FormatUDFVersion = New MyCommandItem()

        FormatUDFVersion.Index = 6
        FormatUDFVersion.DisplayName = "Format to UDF version"
        FormatUDFVersion.Switch = "/R:"
        FormatUDFVersion.InputControlType = InputControlTypeEnum.ComboBox

        ' Five version slots, 0 through 4, matching Count 5.
        ReDim FormatUDFVersion.ComboBoxItems.Item(4)
        FormatUDFVersion.ComboBoxItems.Count = 5


        FormatUDFVersion.ComboBoxItems.Item(0).DisplayName = "1.02"
        FormatUDFVersion.ComboBoxItems.Item(0).Switch = "1.02"

        FormatUDFVersion.ComboBoxItems.Item(1).DisplayName = "1.50"
        FormatUDFVersion.ComboBoxItems.Item(1).Switch = "1.50"

        FormatUDFVersion.ComboBoxItems.Item(2).DisplayName = "2.00"
        FormatUDFVersion.ComboBoxItems.Item(2).Switch = "2.00"

        FormatUDFVersion.ComboBoxItems.Item(3).DisplayName = "2.01"
        FormatUDFVersion.ComboBoxItems.Item(3).Switch = "2.01"

        FormatUDFVersion.ComboBoxItems.Item(4).DisplayName = "2.50"
        FormatUDFVersion.ComboBoxItems.Item(4).Switch = "2.50"


        ' Ties this entry to the UDF value of the File System combo.
        FormatUDFVersion.DependencyPolicies = "/FS:UDF^1~2"

        FormatUDFVersion.ConcatenateTextValueToPrevText = True
        FormatUDFVersion.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        FormatUDFVersion.SyntaxPosition = 8
        TempFormatCollection.Item(6) = FormatUDFVersion

        Dim DuplicateMetadata As MyCommandItem = New MyCommandItem()

        DuplicateMetadata.Index = 7
        DuplicateMetadata.DisplayName = "duplicate Metadata (UDF 2.50 only)"
        DuplicateMetadata.Switch = "/D"
        ' Depends on /R:2.50, which is the UDF version switch plus its last combo value. This
        ' forms a chain: File System must be UDF for the version entry to apply, and the version
        ' must be 2.50 for this one.
        DuplicateMetadata.DependencyPolicies = "/R:2.50^1~2"
        DuplicateMetadata.InputControlType = InputControlTypeEnum.CheckBox
        DuplicateMetadata.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        DuplicateMetadata.SyntaxPosition = 9
        TempFormatCollection.Item(7) = DuplicateMetadata


        Dim UseLargeSizeFileRecords As MyCommandItem

        UseLargeSizeFileRecords = New MyCommandItem()

        UseLargeSizeFileRecords.Index = 8
        UseLargeSizeFileRecords.DisplayName = "Use large size file records"
        UseLargeSizeFileRecords.Switch = "/L"
        UseLargeSizeFileRecords.DependencyPolicies = "/FS:NTFS^1~2"
        UseLargeSizeFileRecords.InputControlType = InputControlTypeEnum.CheckBox
        UseLargeSizeFileRecords.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        UseLargeSizeFileRecords.SyntaxPosition = 10
        TempFormatCollection.Item(8) = UseLargeSizeFileRecords

        Dim AllocationUnitSize As MyCommandItem

        AllocationUnitSize = New MyCommandItem()

        ' Allocation unit, floppy size, tracks, sectors and passes are free-text fields, with no
        ' combo list or DependencyPolicies attached.
        AllocationUnitSize.Index = 9
        AllocationUnitSize.DisplayName = "Allocation Unit Size"
        AllocationUnitSize.Switch = "/A:"
        AllocationUnitSize.InputControlType = InputControlTypeEnum.TextBox
        AllocationUnitSize.ConcatenateTextValueToPrevText = True
        AllocationUnitSize.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        AllocationUnitSize.SyntaxPosition = 11
        TempFormatCollection.Item(9) = AllocationUnitSize

        Dim FloppyDiskSize As MyCommandItem

        FloppyDiskSize = New MyCommandItem()

        FloppyDiskSize.Index = 10
        FloppyDiskSize.DisplayName = "Floppy Disk Size"
        FloppyDiskSize.Switch = "/F:"
        FloppyDiskSize.InputControlType = InputControlTypeEnum.TextBox
        FloppyDiskSize.ConcatenateTextValueToPrevText = True
        FloppyDiskSize.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        FloppyDiskSize.SyntaxPosition = 12
        TempFormatCollection.Item(10) = FloppyDiskSize

        Dim TracksPerDiskSide As MyCommandItem

        TracksPerDiskSide = New MyCommandItem()

        TracksPerDiskSide.Index = 11
        TracksPerDiskSide.DisplayName = "Tracks Per Disk Side"
        TracksPerDiskSide.Switch = "/T:"
        TracksPerDiskSide.InputControlType = InputControlTypeEnum.TextBox
        TracksPerDiskSide.ConcatenateTextValueToPrevText = True
        TracksPerDiskSide.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        TracksPerDiskSide.SyntaxPosition = 13
        TempFormatCollection.Item(11) = TracksPerDiskSide

        Dim SectorsPerTrack As MyCommandItem

        SectorsPerTrack = New MyCommandItem()

        SectorsPerTrack.Index = 12
        SectorsPerTrack.DisplayName = "Sectors Per Track"
        SectorsPerTrack.Switch = "/N:"
        SectorsPerTrack.InputControlType = InputControlTypeEnum.TextBox
        SectorsPerTrack.ConcatenateTextValueToPrevText = True
        SectorsPerTrack.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        SectorsPerTrack.SyntaxPosition = 14
        TempFormatCollection.Item(12) = SectorsPerTrack


        Dim Zero_Every_Sector As MyCommandItem

        Zero_Every_Sector = New MyCommandItem()

        Zero_Every_Sector.Index = 13
        Zero_Every_Sector.DisplayName = "Zero every sector for number of passes"
        Zero_Every_Sector.Switch = "/P:"
        Zero_Every_Sector.InputControlType = InputControlTypeEnum.TextBox
        Zero_Every_Sector.ConcatenateTextValueToPrevText = True
        Zero_Every_Sector.PermanentBgColor = globalItemGroup_1_BackgroundColoR_


        Zero_Every_Sector.SyntaxPosition = 15
        TempFormatCollection.Item(13) = Zero_Every_Sector


        Dim ShortFilenameSupport As MyCommandItem

        ShortFilenameSupport = New MyCommandItem()

        ShortFilenameSupport.Index = 14
        ShortFilenameSupport.DisplayName = "Short filename support"
        ShortFilenameSupport.Switch = "/S:"
        ShortFilenameSupport.InputControlType = InputControlTypeEnum.ComboBox
        ' ReDim Item(1) makes slots 0 and 1, matching Count 2; the same Enabled/Disabled pair is
        ' repeated on EnableIntegrity.
        ReDim ShortFilenameSupport.ComboBoxItems.Item(1)
        ShortFilenameSupport.ComboBoxItems.Count = 2

        ShortFilenameSupport.ComboBoxItems.Item(0).DisplayName = "Enabled"
        ShortFilenameSupport.ComboBoxItems.Item(0).Switch = "Enabled"
        ShortFilenameSupport.ComboBoxItems.Item(1).DisplayName = "Disabled"
        ShortFilenameSupport.ComboBoxItems.Item(1).Switch = "Disabled"

        ShortFilenameSupport.ConcatenateTextValueToPrevText = True
        ShortFilenameSupport.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        ShortFilenameSupport.SyntaxPosition = 16
        TempFormatCollection.Item(14) = ShortFilenameSupport



        Dim EnableIntegrity As MyCommandItem

        EnableIntegrity = New MyCommandItem()
        EnableIntegrity.Index = 15
        EnableIntegrity.DisplayName = "Enable integrity"
        EnableIntegrity.Switch = "/I:"
        EnableIntegrity.InputControlType = InputControlTypeEnum.ComboBox
        ReDim EnableIntegrity.ComboBoxItems.Item(1)
        EnableIntegrity.ComboBoxItems.Count = 2
        EnableIntegrity.ComboBoxItems.Item(0).DisplayName = "Enabled"
        EnableIntegrity.ComboBoxItems.Item(0).Switch = "Enabled"
        EnableIntegrity.ComboBoxItems.Item(1).DisplayName = "Disabled"
        EnableIntegrity.ComboBoxItems.Item(1).Switch = "Disabled"

        ' Limited to the ReFS value of the File System combo.
        EnableIntegrity.DependencyPolicies = "/FS:ReFS^1~2"
        EnableIntegrity.ConcatenateTextValueToPrevText = True
        EnableIntegrity.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        EnableIntegrity.SyntaxPosition = 17
        TempFormatCollection.Item(15) = EnableIntegrity


        Dim Go As MyCommandItem
        Go = New MyCommandItem()

        Go.Index = 16
        Go.DisplayName = "Disable Heat gathering"
        Go.Switch = "/TrNH"
        ' Two policies separated by a comma, one for /FS:NTFS and one for /FS:ReFS.
        Go.DependencyPolicies = "/FS:NTFS^1~2,/FS:ReFS^1~2"

        Go.InputControlType = InputControlTypeEnum.CheckBox
        Go.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Go.SyntaxPosition = 18
        TempFormatCollection.Item(16) = Go

        ' Unlike the entries above, HelpItem is not assigned from New before its fields are set.
        ' It takes the help background colour and IsHelpItem instead of the group colour.
        Dim HelpItem As MyCommandItem

        HelpItem.Index = 17
        HelpItem.DisplayName = "Help"
        HelpItem.Switch = "/?"
        HelpItem.ExecuteOnDBLClick = True
        HelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        HelpItem.IsHelpItem = True
        HelpItem.SyntaxPosition = 19
        TempFormatCollection.Item(17) = HelpItem


        ' Count was fixed at 18 at the start, so nothing needs updating before the return.
        Return TempFormatCollection

    End Function


End Module
