''' <summary>
''' Builds the leaf option list for deleting a DHCP v4 option definition. It holds an optional
''' target server, a required code, an optional vendor name, and Help last. The vendor item carries
''' the literal switch prefix "vendor=" and is flagged to concatenate its text value onto the
''' previous text. It sits directly after code in both slot and position.
''' </summary>
Module Netsh_DHCP_V4_Delete_Optiondef
    Public Function InitializeNetshDHCPV4DeleteOptiondefData() As MyCommandItemCollection
        Dim OptioDefCollection As MyCommandItemCollection
        OptioDefCollection.ExtractDataOfSelectedItemOnly = False
        OptioDefCollection.IsEndOfBranch = True
        OptioDefCollection.CurrentlySelectedItemIndex = -1
        Dim Item As New MyCommandItem
        Dim i As Int32 = -1
        ' Position trace: the target server is fixed at 4, code gets 8, vendor name 9 and Help 10.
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
        ReDim Preserve OptioDefCollection.Item(i)
        OptioDefCollection.Item(i) = Item

        'CODE
        Item = Functions.InitializeMyCommandItem
        i += 1
        SyntaxPosition += 1
        With Item
            .Index = i
            .DisplayName = "code"
            .InputControlType = InputControlTypeEnum.TextBox
            ' Code is the only required option in this collection.
            .IsRequired = True
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = SyntaxPosition
        End With
        ReDim Preserve OptioDefCollection.Item(i)
        OptioDefCollection.Item(i) = Item

        'vendor name
        Item = Functions.InitializeMyCommandItem
        i += 1
        SyntaxPosition += 1
        With Item
            .Index = i
            .DisplayName = "vendor name"
            ' The switch includes the equals sign, so it is a prefix for the typed value rather
            ' than a separate word.
            .Switch = "vendor="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = SyntaxPosition
        End With
        ReDim Preserve OptioDefCollection.Item(i)
        OptioDefCollection.Item(i) = Item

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
        ReDim Preserve OptioDefCollection.Item(i)
        OptioDefCollection.Item(i) = HelpItem

        ' Four items in slots 0 to 3 give Count 4.
        OptioDefCollection.Count = i + 1
        'NOTE THIS MAY BE THE LAST COMMAND;SO DON'T RETURN THE NUMBER OF
        ' REQUIRED OPTIONS
        Return OptioDefCollection
    End Function
End Module
