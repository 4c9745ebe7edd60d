''' <summary>
''' Builds the input items for the DHCP v4 "show all" command screen: only the shared target server
''' text box and a Help item. They sit at Index 0 and 1 with SyntaxPosition 4 and 9.
''' </summary>
Module DHCP_V4_Show_All
    Public Function InitializeNetshDHCPV4ShowAllData() As MyCommandItemCollection

        InitializeNetshDHCPV4ShowAllData = New MyCommandItemCollection
        With InitializeNetshDHCPV4ShowAllData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
        End With

        Dim cmdItem As MyCommandItem = New MyCommandItem
        Dim arrIndex As Integer = -1
        Dim sytacticalIndex As Integer = 7 'note: we substracted 2 form our original number coz this is the 2nd command after the command 'set optionvalue' not the non filtered first command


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
            ' The fixed position 4 means the counter value 8 goes unused, the same as in the
            ' sibling builders.
            .SyntaxPosition = 4
        End With
        ReDim Preserve InitializeNetshDHCPV4ShowAllData.Item(arrIndex) : InitializeNetshDHCPV4ShowAllData.Item(arrIndex) = cmdItem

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
            ' With no other arguments, Help follows target server at syntax position 9.
            .SyntaxPosition = sytacticalIndex
        End With
        ReDim Preserve InitializeNetshDHCPV4ShowAllData.Item(arrIndex) : InitializeNetshDHCPV4ShowAllData.Item(arrIndex) = itemHelp

        ' arrIndex is 1, so Count is 2, matching the two array slots.
        InitializeNetshDHCPV4ShowAllData.Count = arrIndex + 1
    End Function
End Module
