''' <summary>
''' Builds the leaf option list for deleting a DHCP v4 option value. It holds an optional target
''' server, a required code, optional vendor class and user class qualifiers, and Help last. Both
''' qualifiers carry a switch ending in "=" and the concatenate-to-previous-text flag, and they are
''' added in the order vendor then user, right after code. Each item is appended by growing the
''' array one slot with ReDim Preserve.
''' </summary>
Module Netsh_DHCP_V4_Delete_Optionvalue
    Public Function InitializeNetshDHCPV4DeleteOptionvalueData() As MyCommandItemCollection
        Dim CommadCollection As MyCommandItemCollection
        CommadCollection.ExtractDataOfSelectedItemOnly = False
        CommadCollection.IsEndOfBranch = True
        CommadCollection.CurrentlySelectedItemIndex = -1
        Dim Item As New MyCommandItem
        Dim i As Int32 = -1
        ' Position trace: the target server is fixed at 4, code gets 8, vendor class 9, user class
        ' 10 and Help 11.
        Dim SyntaxPosition% = 6

        'TARGET DHCP SERVER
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
        ReDim Preserve CommadCollection.Item(i)
        CommadCollection.Item(i) = Item

        'CODE
        Item = Functions.InitializeMyCommandItem
        i += 1
        SyntaxPosition += 1
        With Item
            .Index = i
            .DisplayName = "code"
            .InputControlType = InputControlTypeEnum.TextBox
            ' Only code is required; the two class qualifiers below may be left empty.
            .IsRequired = True
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = SyntaxPosition
        End With
        ReDim Preserve CommadCollection.Item(i)
        CommadCollection.Item(i) = Item

        'vendor class
        Item = Functions.InitializeMyCommandItem
        i += 1
        SyntaxPosition += 1
        With Item
            .Index = i
            .DisplayName = "vendor class"
            ' The vendor class is optional and is tied to the text before it through
            ' ConcatenateTextValueToPrevText. It takes position 9, one ahead of the user class.
            .Switch = "vendor="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = SyntaxPosition
        End With
        ReDim Preserve CommadCollection.Item(i)
        CommadCollection.Item(i) = Item

        'user class
        Item = Functions.InitializeMyCommandItem
        i += 1
        SyntaxPosition += 1
        With Item
            .Index = i
            .DisplayName = "user class"
            ' This item has the same shape as the vendor item and differs only in display name,
            ' switch and position (10).
            .Switch = "user="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = SyntaxPosition
        End With
        ReDim Preserve CommadCollection.Item(i)
        CommadCollection.Item(i) = Item

        'HELP ALWAYS MUST BE LAST ITEM OFF LOADER
        Dim HelpItem As New MyCommandItem
        ' Help is appended after both qualifiers so it stays in the final slot, here slot 4.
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
        ReDim Preserve CommadCollection.Item(i)
        CommadCollection.Item(i) = HelpItem

        ' Five items in slots 0 to 4 give Count 5.
        CommadCollection.Count = i + 1
        'NOTE THIS MAY BE THE LAST COMMAND;SO DON'T RETURN THE NUMBER OF
        ' REQUIRED OPTIONS
        Return CommadCollection
    End Function
End Module
