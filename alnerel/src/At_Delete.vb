''' <summary>
''' Builds the argument list for a delete form: a computer name, an ID text box, a /DELETE check
''' box, a /YES check box and a help entry, with indexes 0 to 4 and syntax positions 2 to 6. It
''' follows the add form's pattern of 26 reserved slots, entries written in order, then a trim to
''' five entries with Count set to 5.
''' </summary>
Module At_Delete
    Public Function InitializeAtDeleteData() As MyCommandItemCollection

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

        ' 1st item "Computer name"
        Item = InitializeMyCommandItem()
        counter += 1
        syntaxPosition += 1
        With Item
            .Index = counter
            .DisplayName = "Computer Name"
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        RetVal.Item(counter) = Item

        ' 2nd item "ID"
        Item = InitializeMyCommandItem()
        counter += 1
        syntaxPosition += 1
        With Item
            .Index = counter
            .DisplayName = "ID"
            ' ID and Yes exclude each other, but ID's list names Yes by its switch /YES, while
            ' Yes's list names ID by its display name, since ID has no switch; renaming either
            ' entry means updating the other's list.
            .ExclusiveList = "-/YES-"
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        RetVal.Item(counter) = Item

        ' 3rd item "Delete"
        Item = InitializeMyCommandItem()
        counter += 1
        syntaxPosition += 1
        With Item
            .Index = counter
            .DisplayName = "Delete"
            .Switch = "/DELETE"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        RetVal.Item(counter) = Item

        ' 4th item "Yes"
        Item = InitializeMyCommandItem()
        counter += 1
        syntaxPosition += 1
        With Item
            .Index = counter
            .DisplayName = "Yes"
            .Switch = "/YES"
            .ExclusiveList = "-ID-"
            .InputControlType = InputControlTypeEnum.CheckBox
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
        ' Cuts the 26 reserved slots down to counter + 1, here 5, matching the Count set below.
        ReDim Preserve RetVal.Item(counter)

        ' make the item collection count match the number of entries
        RetVal.Count = counter + 1
        InitializeAtDeleteData = RetVal

    End Function
End Module
