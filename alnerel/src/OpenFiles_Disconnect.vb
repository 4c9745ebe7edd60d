' Builds the leaf option list for openfiles /disconnect: a server item built elsewhere, then the
' user, password, file ID, accessed-by, open-mode and open-file switches, and a closing help item.
' Each entry is appended with ReDim Preserve. itemIndex and syntaxPosition advance together before
' each entry, so Index runs from 0 to 7 and SyntaxPosition from 4 to 11.
Imports Microsoft.Win32

Module OpenFiles_Disconnect
    Public Function InitializeOpenFilesDisconnectData() As MyCommandItemCollection
        Dim myParentItem As New MyCommandItemCollection
        myParentItem.ExtractDataOfSelectedItemOnly = False
        ' This collection is marked as the end of a branch, and unlike the openfiles top level, it
        ' is not limited to the selected item's data.
        myParentItem.IsEndOfBranch = True
        myParentItem.CurrentlySelectedItemIndex = -1

        Dim myItem As New MyCommandItem
        Dim itemIndex As Integer = -1
        Dim syntaxPosition As Integer = 3

        itemIndex += 1
        syntaxPosition += 1

        ReDim Preserve myParentItem.Item(itemIndex)
        ' The server item comes from another initializer, so its Index and SyntaxPosition are
        ' overwritten here to fit this list, as 0 and 4.
        myParentItem.Item(itemIndex) = _Openfiles_server_Shared_Switch.InitializeOpenfilesServerSharedSwitchData
        myParentItem.Item(itemIndex).Index = itemIndex
        myParentItem.Item(itemIndex).SyntaxPosition = syntaxPosition

        ' Each option starts from a fresh item, so fields set for the previous option, such as
        ' BrowseDialogType or IsPassword, do not carry over.
        myItem = InitializeMyCommandItem()

        itemIndex += 1
        syntaxPosition += 1
        With myItem
            .Index = itemIndex
            .DisplayName = "[domain\]user"
            .Switch = "/u"
            .BrowseDialogType = BrowseDialogTypeStruct.Users
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With

        ReDim Preserve myParentItem.Item(itemIndex)
        myParentItem.Item(itemIndex) = myItem

        myItem = InitializeMyCommandItem()

        itemIndex += 1
        syntaxPosition += 1
        With myItem
            .Index = itemIndex
            .DisplayName = "Password"
            .Switch = "/p"
            ' IsPassword is set on this entry only.
            .IsPassword = True
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve myParentItem.Item(itemIndex)
        myParentItem.Item(itemIndex) = myItem

        myItem = InitializeMyCommandItem()

        itemIndex += 1
        syntaxPosition += 1
        With myItem
            .Index = itemIndex
            .DisplayName = "File ID"
            ' The /id, /a and /o entries are all required. Each one lists the other two switches
            ' in its ExclusiveList, each followed by a hyphen; for /id those are /o- and /a-.
            .ExclusiveList = "/o-/a-"
            .Switch = "/id"
            .IsRequired = True
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve myParentItem.Item(itemIndex)
        myParentItem.Item(itemIndex) = myItem

        myItem = InitializeMyCommandItem()

        itemIndex += 1
        syntaxPosition += 1
        With myItem
            .Index = itemIndex
            .DisplayName = "Accessed By"
            .Switch = "/a"
            .ExclusiveList = "/id-/o-"
            .IsRequired = True
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve myParentItem.Item(itemIndex)
        myParentItem.Item(itemIndex) = myItem

        myItem = InitializeMyCommandItem()

        itemIndex += 1
        syntaxPosition += 1
        With myItem
            .Index = itemIndex
            .DisplayName = "Open Mode"
            .ExclusiveList = "/id-/a-"
            .Switch = "/o"
            .IsRequired = True
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve myParentItem.Item(itemIndex)
        myParentItem.Item(itemIndex) = myItem

        myItem = InitializeMyCommandItem()

        itemIndex += 1
        syntaxPosition += 1
        With myItem
            .Index = itemIndex
            .DisplayName = "Open File"
            .Switch = "/op"
            .BrowseDialogType = BrowseDialogTypeStruct.FileOpen
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve myParentItem.Item(itemIndex)
        myParentItem.Item(itemIndex) = myItem

        ' The help item is created with New rather than InitializeMyCommandItem, uses the help
        ' colour and runs on double-click. As the last entry it gets Index 7 and SyntaxPosition
        ' 11.
        Dim helpItem As New MyCommandItem
        itemIndex += 1
        syntaxPosition += 1
        With helpItem
            .Index = itemIndex
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve myParentItem.Item(itemIndex)
        myParentItem.Item(itemIndex) = helpItem

        ' Eight entries give a Count of 8, one more than the last index.
        myParentItem.Count = itemIndex + 1

        Return myParentItem
    End Function

End Module
