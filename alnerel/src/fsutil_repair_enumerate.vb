''' <summary>
''' Builds the arguments of repair enumerate by growing the item array one slot at a time: a
''' required volume text box, a Log name combo box with two entries, then Help. A running array
''' index and a syntax position, both raised before each item, give every item its Index and
''' SyntaxPosition. Count is derived from the final index instead of being fixed up front.
''' </summary>
Module FSUtil_Repair_Enumerate
    Public Function InitializeFSUtilRepairEnumerateData() As MyCommandItemCollection
        Dim oMyCommandItemCollection As New MyCommandItemCollection
        With oMyCommandItemCollection
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim oMyCommandItem As New MyCommandItem
            ' Starts at -1 so the first increment yields slot 0.
            Dim oMyCommandItemArrayIndex As Integer = -1
            ' Also raised before each use: the volume gets globalNextSyntaxPosition_ + 1, Log name + 2
            ' and Help + 3.
            Dim intSyntaxPosition As Integer = globalNextSyntaxPosition_


            'volume pathname
            oMyCommandItem = InitializeMyCommandItem()
            oMyCommandItemArrayIndex += 1
            intSyntaxPosition += 1
            With oMyCommandItem
                .Index = oMyCommandItemArrayIndex
                .DisplayName = "volume pathname"
                .Switch = ""
                .InputControlType = InputControlTypeEnum.TextBox
                .BrowseDialogType = BrowseDialogTypeStruct.Folder
                .IsRequired = True
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = intSyntaxPosition
            End With
            ' ReDim Preserve widens the array to the current index and keeps the items already
            ' stored; without Preserve the volume item would be lost when Log name is added.
            ReDim Preserve .Item(oMyCommandItemArrayIndex)
            .Item(oMyCommandItemArrayIndex) = oMyCommandItem


            'Log name
            oMyCommandItem = InitializeMyCommandItem()
            oMyCommandItemArrayIndex += 1
            intSyntaxPosition += 1
            With oMyCommandItem
                .Index = oMyCommandItemArrayIndex
                .DisplayName = "Log name"
                .InputControlType = InputControlTypeEnum.ComboBox
                .AutoQuote = True
                ' The IncrementComboIndex(True, True) call comes before the first entry, and each
                ' SetComboBoxData gets its index argument from its own IncrementComboIndex(False,
                ' False) call, evaluated in the order the entries are written.
                IncrementComboIndex(True, True)
                SetComboBoxData(.ComboBoxItems, ("The set of confirmed corruptions in the volume"), ("$Corrupt"), IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, ("A set of potential, unverified corruptions in the volume"), ("$Verify"), IncrementComboIndex(False, False))
                ' Each entry pairs a description with a value string, $Corrupt or $Verify; the
                ' combo box is auto-quoted but not marked required.
                .ForceTextValueColorToSwitchColor = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = intSyntaxPosition
            End With
            ReDim Preserve .Item(oMyCommandItemArrayIndex)
            .Item(oMyCommandItemArrayIndex) = oMyCommandItem


            'create the actual help item for this group and add it at the end
            Dim oHelp As New MyCommandItem
            ' Help is built with New MyCommandItem rather than InitializeMyCommandItem, and takes
            ' the last index and position.
            oMyCommandItemArrayIndex += 1
            intSyntaxPosition += 1
            With oHelp
                .Index = oMyCommandItemArrayIndex
                .DisplayName = "Help"
                .Switch = ""
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = intSyntaxPosition
            End With
            ReDim Preserve .Item(oMyCommandItemArrayIndex)
            .Item(oMyCommandItemArrayIndex) = oHelp


            ' Three items leave the index at 2, so Count becomes 3.
            .Count = oMyCommandItemArrayIndex + 1
        End With

        Return oMyCommandItemCollection
    End Function
End Module
