''' <summary>
''' Builds the leaf option list for deleting a DHCP v4 class. It holds an optional target server at
''' the fixed position 4, a required name, and a trailing Help entry. Items are appended one slot at
''' a time with Index equal to the slot, and Count is taken from the last index.
''' </summary>
Module Netsh_DHCP_V4_Delete_Class
    Public Function InitializeNetshDHCPV4DeleteClassData() As MyCommandItemCollection
        Dim ClassCollection As New MyCommandItemCollection
        ClassCollection.ExtractDataOfSelectedItemOnly = False
        ClassCollection.IsEndOfBranch = True
        ClassCollection.CurrentlySelectedItemIndex = -1
        Dim Item As New MyCommandItem
        Dim i As Int32 = -1
        ' Starts at 7 here rather than 6, so name lands at 9 and Help at 10. The 8 reached at the
        ' target server is not used by that item.
        Dim SyntaxPosition% = 7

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
        ReDim Preserve ClassCollection.Item(i)
        ' Stored at slot i, which matches the Index set above; later code can rely on
        ' Item(n).Index = n.
        ClassCollection.Item(i) = Item

        'NAME
        Item = Functions.InitializeMyCommandItem
        i += 1
        SyntaxPosition += 1
        With Item
            .Index = i
            .DisplayName = "name"
            .InputControlType = InputControlTypeEnum.TextBox
            .IsRequired = True
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = SyntaxPosition
        End With
        ReDim Preserve ClassCollection.Item(i)
        ClassCollection.Item(i) = Item

        'HELP ALWAYS MUST BE LAST ITEM OFF LOADER
        Dim HelpItem As New MyCommandItem
        ' Help is added after every option so it occupies the last slot, here slot 2.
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
        ReDim Preserve ClassCollection.Item(i)
        ClassCollection.Item(i) = HelpItem

        ' Three items in slots 0 to 2 give Count 3.
        ClassCollection.Count = i + 1
        'NOTE THIS MAY BE THE LAST COMMAND;SO DON'T RETURN THE NUMBER OF
        ' REQUIRED OPTIONS
        Return ClassCollection
    End Function
End Module
