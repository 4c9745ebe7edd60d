''' <summary>
''' Builds the smallest of these forms: one ID text box and a help entry, with indexes 0 and 1 and
''' syntax positions 2 and 3. Slots are reserved up to index 25, then trimmed to two entries once
''' the help entry is stored, and Count becomes 2.
''' </summary>
Module At_Show
    Public Function InitializeAtShowData() As MyCommandItemCollection

        Dim RetVal As New MyCommandItemCollection
        ReDim RetVal.Item(25)
        With RetVal
            .ExtractDataOfSelectedItemOnly = False
            .CurrentlySelectedItemIndex = -1
            .IsEndOfBranch = True
        End With

        Dim Item As New MyCommandItem
        Dim counter As Integer = -1
        Dim syntaxPosition As Integer = 1

        ' 1st item "ID"
        Item = InitializeMyCommandItem()
        counter += 1
        syntaxPosition += 1
        With Item
            .Index = counter
            .DisplayName = "ID"
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        RetVal.Item(counter) = Item

        ' the last item 
        Dim HelpItem As MyCommandItem = Nothing
        counter += 1
        syntaxPosition += 1
        With HelpItem
            .Index = counter
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = syntaxPosition
        End With
        RetVal.Item(counter) = HelpItem
        ' Without this trim the array would keep 24 empty slots after the help entry.
        ReDim Preserve RetVal.Item(counter)

        ' make the item collection count match the number of entries
        RetVal.Count = counter + 1
        InitializeAtShowData = RetVal

    End Function
End Module
