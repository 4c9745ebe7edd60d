Module PowerConfig_Get

    ''' <summary>
    ''' Top-level choices for the get commands. Every entry keeps syntax position 2, because they
    ''' are alternatives for the same slot, not successive arguments.
    ''' </summary>
    Public Function InitializePowerConfigGetData() As MyCommandItemCollection
        ' Create an instance of the MyCommandItemCollection object
        Dim myCommandItemCollectionItem As MyCommandItemCollection
        ' Create an array of intiailized MyCommandItem objects
        myCommandItemCollectionItem.ExtractDataOfSelectedItemOnly = True
        myCommandItemCollectionItem.CurrentlySelectedItemIndex = -1
        Dim intMainItemIndex As Integer = -1
        Dim intMainItemSyntaxPosition As Integer = 2
        ' create contents for selected object current item, in the order of appearance.
        intMainItemIndex += 1
        ReDim Preserve myCommandItemCollectionItem.Item(intMainItemIndex)
        With myCommandItemCollectionItem.Item(intMainItemIndex)
            .DisplayName = "Active scheme"
            .Description = "Retrieve the currently active power scheme"
            .SyntaxPosition = intMainItemSyntaxPosition
            .Switch = "-getactivescheme"
            .Index = intMainItemIndex
            ' This entry has no sub-commands, unlike the security descriptor entry below.
            .ExecuteOnDBLClick = True
        End With

        intMainItemIndex += 1
        ReDim Preserve myCommandItemCollectionItem.Item(intMainItemIndex)
        With myCommandItemCollectionItem.Item(intMainItemIndex)
            .DisplayName = "Sec descriptor"
            .Description = "Get security descriptor for a power setting, power scheme, or action."
            .SyntaxPosition = intMainItemSyntaxPosition
            .Switch = "-getsecuritydescriptor"
            .Index = intMainItemIndex
            ' Arguments for this switch come from a newly built collection whose positions start
            ' at 3.
            .SubCommandsCollection = InitializePowerConfigGetSecurityDescriptorData()
        End With
        myCommandItemCollectionItem.Count = intMainItemIndex + 1 ' set # of myCommandItems
        ' return myCommandItemCollection to calling function
        Return myCommandItemCollectionItem
    End Function

End Module
