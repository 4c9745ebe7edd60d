''' <summary>
''' Builds the leaf option list for deleting a DHCP v4 filter. It holds an optional target server, a
''' required MAC address or address pattern, and a trailing Help entry. Each item is initialized,
''' filled, then appended by growing the array one slot, and Count is the final index plus one.
''' </summary>
Module Netsh_DHCP_V4_Delete_Filter
    Public Function InitializeNetshDHCPV4DeleteFilterData() As MyCommandItemCollection
        Dim FilterCollection As MyCommandItemCollection
        FilterCollection.ExtractDataOfSelectedItemOnly = False
        FilterCollection.IsEndOfBranch = True
        FilterCollection.CurrentlySelectedItemIndex = -1
        Dim Item As New MyCommandItem
        Dim i As Int32 = -1
        ' Position trace: the target server uses the fixed 4, the MAC entry gets 8 and Help gets
        ' 9.
        Dim SyntaxPosition% = 6

        'TARGET SERVER
        Item = Functions.InitializeMyCommandItem
        i += 1
        SyntaxPosition += 1
        With Item
            .Index = i
            .DisplayName = "target server"
            .SharedValuesGroupIndex = 9
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 4
        End With
        ReDim Preserve FilterCollection.Item(i)
        FilterCollection.Item(i) = Item

        'MAC address /mask
        Item = Functions.InitializeMyCommandItem
        i += 1
        SyntaxPosition += 1
        With Item
            .Index = i
            .DisplayName = "MAC address/MAC address pattern"
            .InputControlType = InputControlTypeEnum.TextBox
            ' The MAC entry is the only required option, and a single text box takes either a full
            ' address or a pattern.
            .IsRequired = True
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = SyntaxPosition
        End With
        ReDim Preserve FilterCollection.Item(i)
        FilterCollection.Item(i) = Item

        'HELP ALWAYS MUST BE LAST ITEM OFF LOADER
        Dim HelpItem As New MyCommandItem
        i += 1
        SyntaxPosition += 1
        With HelpItem
            .Index = i
            .DisplayName = "Help"
            .Switch = "?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = SyntaxPosition
        End With
        ReDim Preserve FilterCollection.Item(i)
        FilterCollection.Item(i) = HelpItem

        ' Slots 0 to 2 give Count 3.
        FilterCollection.Count = i + 1
        'NOTE THIS MAY BE THE LAST COMMAND;SO DON'T RETURN THE NUMBER OF
        ' REQUIRED OPTIONS
        Return FilterCollection
    End Function
End Module
