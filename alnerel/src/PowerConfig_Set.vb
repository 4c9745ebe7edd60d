''' <summary>
''' Builds the top-level choices for the set command. There are four entries, each with a switch, a
''' description and a child collection built by its own initializer. All four share SyntaxPosition
''' 2, so they are alternatives for the same slot. ExtractDataOfSelectedItemOnly is True here, while
''' the leaf collections they point to set it False and set IsEndOfBranch True. Entries are added
''' one at a time by growing the array with ReDim Preserve and filling the new slot through With,
''' and Count is assigned last from the final index.
''' </summary>
Module PowerConfig_Set

    Public Function InitializePowerConfigSetData() As MyCommandItemCollection
        ' Create an instance of the MyCommandItemCollection object
        Dim myCommandItemCollectionItem As MyCommandItemCollection
        ' Create an array of intiailized MyCommandItem objects
        myCommandItemCollectionItem.ExtractDataOfSelectedItemOnly = True
        myCommandItemCollectionItem.CurrentlySelectedItemIndex = -1
        Dim intMainItemIndex As Integer = -1
        ' This value is never incremented between entries, so each choice occupies position 2,
        ' while their child collections number their own arguments from 3.
        Dim intMainItemSyntaxPosition As Integer = 2

        ' create contents for selected object current item, in the order of appearance.
        intMainItemIndex += 1
        ReDim Preserve myCommandItemCollectionItem.Item(intMainItemIndex)
        ' With on the array element sets the fields directly on the slot that ReDim Preserve just
        ' added.
        With myCommandItemCollectionItem.Item(intMainItemIndex)
            .DisplayName = "Active scheme"
            .Description = "Make the specified power scheme active on the system"
            .SyntaxPosition = intMainItemSyntaxPosition
            .Switch = "-setactive"
            .Index = intMainItemIndex
            .SubCommandsCollection = InitializePowerConfigSetActiveSchemeData()
        End With
        intMainItemIndex += 1
        ReDim Preserve myCommandItemCollectionItem.Item(intMainItemIndex)
        With myCommandItemCollectionItem.Item(intMainItemIndex)
            .DisplayName = "AC value index"
            .Description = "Set a value associated with a specified power setting while the system is powered by AC power"
            .SyntaxPosition = intMainItemSyntaxPosition
            .Switch = "-setacvalueindex"
            .Index = intMainItemIndex
            .SubCommandsCollection = InitializePowerConfigSetACValueIndexData()
        End With
        intMainItemIndex += 1
        ReDim Preserve myCommandItemCollectionItem.Item(intMainItemIndex)
        With myCommandItemCollectionItem.Item(intMainItemIndex)
            .DisplayName = "DC value index"
            .Description = "Set a value associated with a specified power setting while the system is powered by DC power"
            .SyntaxPosition = intMainItemSyntaxPosition
            .Switch = "-setdcvalueindex"
            .Index = intMainItemIndex
            ' The DC entry reuses the AC initializer, so both switches take the same four
            ' arguments. A separate call builds the DC entry its own collection rather than
            ' pointing at the AC one.
            .SubCommandsCollection = InitializePowerConfigSetACValueIndexData()
        End With
        intMainItemIndex += 1
        ReDim Preserve myCommandItemCollectionItem.Item(intMainItemIndex)
        With myCommandItemCollectionItem.Item(intMainItemIndex)
            .DisplayName = "Sec descriptor"
            .Description = "Set a security descriptor associated with a specified power setting, power scheme, or action"
            .SyntaxPosition = intMainItemSyntaxPosition
            .Switch = "-setsecuritydescriptor"
            .Index = intMainItemIndex
            .SubCommandsCollection = InitializePowerConfigSetSecurityDescriptorData()
        End With
        ' Four entries leave the index at 3, so Count is 4.
        myCommandItemCollectionItem.Count = intMainItemIndex + 1 ' set # of myCommandItems
        ' return myCommandItemCollection to calling function
        Return myCommandItemCollectionItem
    End Function

End Module
