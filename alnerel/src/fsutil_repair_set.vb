''' <summary>
''' Builds the repair set argument list by appending items with ReDim Preserve, each getting the
''' next array index and the next syntax position from counters that start at -1 and at
''' globalNextSyntaxPosition_. The Flags item is a combo box whose four entries each pair a
''' description with a value string. Count is computed only after Help, the last item, has been
''' added.
''' </summary>
Module FSUtil_Repair_Set
    ''' <summary>
    ''' Arguments of repair set: the required volume, a Flags choice, then Help, at positions
    ''' globalNextSyntaxPosition_ + 1 to + 3.
    ''' </summary>
    Public Function InitializeFSUtilRepairSetData() As MyCommandItemCollection
        Dim oMyCommandItemCollection As New MyCommandItemCollection
        With oMyCommandItemCollection
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            Dim oMyCommandItem As New MyCommandItem
            Dim oMyCommandItemArrayIndex As Integer = -1
            ' Read once here, so changes to globalNextSyntaxPosition_ after this call do not move
            ' these items.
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
            ' Preserve keeps the earlier items as the array widens by one slot per argument.
            ReDim Preserve .Item(oMyCommandItemArrayIndex)
            .Item(oMyCommandItemArrayIndex) = oMyCommandItem

            'Flags
            oMyCommandItem = InitializeMyCommandItem()
            oMyCommandItemArrayIndex += 1
            intSyntaxPosition += 1
            With oMyCommandItem
                .Index = oMyCommandItemArrayIndex
                .DisplayName = "Flags"
                .InputControlType = InputControlTypeEnum.ComboBox
                .AutoQuote = True
                ' The IncrementComboIndex(True, True) call precedes the first entry, and each
                ' entry's index argument comes from its own IncrementComboIndex(False, False)
                ' call, evaluated in the order the entries are written.
                IncrementComboIndex(True, True)
                ' The values 0, 1, 9 and 0x10 are passed as string literals exactly as written,
                ' and the combo box is auto-quoted like the volume.
                SetComboBoxData(.ComboBoxItems, ("Disable general repair"), ("0"), IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, ("Enable general repair."), ("1"), IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, ("Enable repair and warn about potential data loss."), ("9"), IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, ("Disable repair and bugcheck once on first corruption"), ("0x10"), IncrementComboIndex(False, False))
                .ForceTextValueColorToSwitchColor = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = intSyntaxPosition
            End With
            ReDim Preserve .Item(oMyCommandItemArrayIndex)
            .Item(oMyCommandItemArrayIndex) = oMyCommandItem


            'create the actual help item for this project and add it at the end
            Dim oHelp As New MyCommandItem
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

            ' Three items leave the index at 2, so Count is 3.
            .Count = oMyCommandItemArrayIndex + 1
        End With
        Return oMyCommandItemCollection
    End Function
End Module
