''' <summary>
''' Builds the list of input items for the DHCP v4 "set nameprotection" command screen. It holds
''' three items in order: a target server text box, a required Enable/Disable combo using the
''' enable= switch, and a Help item. Each item is added at the end of the collection's Item array
''' with its own Index and SyntaxPosition, and Count is set last to match.
''' </summary>
Module DHCP_V4_Set_NameProtection
    Public Function InitializeNetshDHCPV4SetNameProtectionData() As MyCommandItemCollection

        InitializeNetshDHCPV4SetNameProtectionData = New MyCommandItemCollection
        With InitializeNetshDHCPV4SetNameProtectionData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
        End With

        Dim cmdItem As MyCommandItem = New MyCommandItem
        Dim arrIndex As Integer = -1
        Dim sytacticalIndex As Integer = 7 'note: we substracted 2 form our original number coz this is the 2nd command after the command 'set optionvalue' not the non filtered first command


        ' Each item gets a new value from InitializeMyCommandItem(), so it never starts from the
        ' previous item's settings. The New object made just above is replaced here before it is
        ' used.
        cmdItem = InitializeMyCommandItem()

        arrIndex += 1
        sytacticalIndex += 1
        With cmdItem
            .Index = arrIndex
            .DisplayName = "target server"
            .SharedValuesGroupIndex = 9
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Target server always takes the fixed SyntaxPosition 4, so the counter value of 8 is
            ' skipped. Every builder in this set gives target server group 9, so they all share
            ' the same group index.
            .SyntaxPosition = 4
        End With
        ReDim Preserve InitializeNetshDHCPV4SetNameProtectionData.Item(arrIndex) : InitializeNetshDHCPV4SetNameProtectionData.Item(arrIndex) = cmdItem


        cmdItem = InitializeMyCommandItem()

        arrIndex += 1
        sytacticalIndex += 1
        With cmdItem
            .Index = arrIndex
            .DisplayName = "Enable"
            .Switch = "enable="
            .InputControlType = InputControlTypeEnum.TextAndComboBox
            .IsRequired = True
            .AutoQuote = True

            ' IncrementComboIndex(True, True) runs once before the entries and its result is
            ' discarded. Each entry then takes the value of IncrementComboIndex(False, False) as
            ' its last argument, so the entries are numbered in the order they are added.
            IncrementComboIndex(True, True)
            SetComboBoxData(.ComboBoxItems, "Enable", "1", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "Disable", "0", IncrementComboIndex(False, False))

            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' The counter went 7, 8, 9, so Enable sits at syntax position 9, right after target
            ' server's fixed 4.
            .SyntaxPosition = sytacticalIndex
        End With
        ReDim Preserve InitializeNetshDHCPV4SetNameProtectionData.Item(arrIndex) : InitializeNetshDHCPV4SetNameProtectionData.Item(arrIndex) = cmdItem


        ' Help is made with a plain New MyCommandItem rather than InitializeMyCommandItem(), so it
        ' carries only the fields set below.
        Dim itemHelp As MyCommandItem = New MyCommandItem


        arrIndex += 1
        sytacticalIndex += 1
        With itemHelp
            .Index = arrIndex
            .DisplayName = "Help"
            .Switch = "?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = sytacticalIndex
        End With
        ReDim Preserve InitializeNetshDHCPV4SetNameProtectionData.Item(arrIndex) : InitializeNetshDHCPV4SetNameProtectionData.Item(arrIndex) = itemHelp

        ' arrIndex ends at 2 after three items, so Count is 3, the same as the Item array's
        ' length.
        InitializeNetshDHCPV4SetNameProtectionData.Count = arrIndex + 1
    End Function
End Module
