''' <summary>
''' Fills a MyCommandItemCollection for the acldiag command one entry at a time. Each entry is
''' started by InitializeMyCommandItem, both counters are raised, its fields are set in a With
''' block, and the array grows by one slot to take it. The collection is marked so that every entry
''' is read, none is preselected, and the branch ends here. Count is set only after the Help entry,
''' from the final counter.
''' </summary>
Module ACLDiag
    ''' <summary>
    ''' Builds the option list of acldiag ObjectName [/chkdeleg] [/geteffective:{User|Group}]
    ''' [/fixdeleg] [/schema] [/skip] [/tdo], with help last. The command root sits at position 1,
    ''' so the object name takes 2 and each option the next position.
    ''' </summary>
    Public Function InitializeACLDiagData() As MyCommandItemCollection

        Dim RetVal As New MyCommandItemCollection
        With RetVal
            ' False means every entry's data is read, not only the selected one's, and -1 leaves
            ' no entry selected at the start.
            .ExtractDataOfSelectedItemOnly = False
            .CurrentlySelectedItemIndex = -1
            .IsEndOfBranch = True
        End With

        Dim Item As New MyCommandItem
        ' Both counters are raised before each entry, so Index runs 0 to 7 and SyntaxPosition runs
        ' 2 to 9. Index must stay equal to the array slot the entry is stored in.
        Dim counter As Integer = -1
        Dim syntaxPosition As Integer = 1

        ' 1st item "Object Name"
        Item = InitializeMyCommandItem()
        counter += 1
        syntaxPosition += 1
        With Item
            .Index = counter
            .DisplayName = "Object Name (distinguished name)"
            .IsRequired = True
            .AutoQuote = True
            .InputControlType = InputControlTypeEnum.TextBox
            ' Colour groups: the object name uses group 1, the four delegation and permission
            ' options use group 2, and /skip and /tdo use group 3.
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ' ReDim Preserve keeps the earlier entries and grows the array to counter + 1 slots, so
        ' each entry lands in the slot that matches its Index.
        ReDim Preserve RetVal.Item(counter)
        RetVal.Item(counter) = Item

        ' 2nd item "/chkdeleg"
        Item = InitializeMyCommandItem()
        counter += 1
        syntaxPosition += 1
        With Item
            .Index = counter
            .DisplayName = "Check Delegation Wizard Templates"
            .Switch = "/chkdeleg"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve RetVal.Item(counter)
        RetVal.Item(counter) = Item

        ' 3rd item "/geteffective:"
        Item = InitializeMyCommandItem()
        counter += 1
        syntaxPosition += 1
        With Item
            .Index = counter
            .DisplayName = "Effective Permissions Of User Or Group"
            .Switch = "/geteffective:"
            ' A user or group name is typed, or "*" is picked for every user and group.
            .InputControlType = InputControlTypeEnum.TextAndComboBox
            ' Upper bound 0 gives one slot, and Count must match it. The slot is written by the
            ' literal index 0, so adding a choice means raising both the bound and Count.
            ReDim .ComboBoxItems.Item(0)
            .ComboBoxItems.Count = 1
            .ComboBoxItems.Item(0).DisplayName = "All users and groups"
            .ComboBoxItems.Item(0).Switch = "*"
            .ConcatenateTextValueToPrevText = True
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve RetVal.Item(counter)
        RetVal.Item(counter) = Item

        ' 4th item "/fixdeleg"
        Item = InitializeMyCommandItem()
        counter += 1
        syntaxPosition += 1
        With Item
            .Index = counter
            .DisplayName = "Fix Delegation Wizard Delegations"
            .Switch = "/fixdeleg"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve RetVal.Item(counter)
        RetVal.Item(counter) = Item

        ' 5th item "/schema"
        Item = InitializeMyCommandItem()
        counter += 1
        syntaxPosition += 1
        With Item
            .Index = counter
            .DisplayName = "Check Schema Defaults"
            .Switch = "/schema"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve RetVal.Item(counter)
        RetVal.Item(counter) = Item

        ' 6th item "/skip"
        Item = InitializeMyCommandItem()
        counter += 1
        syntaxPosition += 1
        With Item
            .Index = counter
            .DisplayName = "Do Not Display Security Descriptions"
            .Switch = "/skip"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve RetVal.Item(counter)
        RetVal.Item(counter) = Item

        ' 7th item "/tdo"
        Item = InitializeMyCommandItem()
        counter += 1
        syntaxPosition += 1
        With Item
            .Index = counter
            .DisplayName = "Tab-Delimited Output"
            .Switch = "/tdo"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve RetVal.Item(counter)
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
        ' After Help the array holds slots 0 to 7, so the Count line below gives 8.
        ReDim Preserve RetVal.Item(counter)
        RetVal.Item(counter) = HelpItem

        ' make the item collection count match the number of entries
        RetVal.Count = counter + 1
        ' Assigning to the function name sets the value the function returns when it ends.
        InitializeACLDiagData = RetVal

    End Function
End Module
