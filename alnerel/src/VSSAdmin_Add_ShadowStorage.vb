Imports System.Drawing

''' <summary>
''' Builds the option list for adding shadow copy storage: two required volume fields, an optional
''' size field and Help, in that order. Unlike the volume subcommand lists, there is no shared
''' volume-name item; every option comes from InitializeMyCommandItem except Help, which is built
''' with New. Index and syntax position rise together, so each position is the index plus 4. ReDim
''' Preserve grows the array by one slot per item before Count is set from the last index.
''' </summary>
Module VSSAdmin_Add_ShadowStorage
    ''' <summary>
    ''' Option list for adding shadow copy storage. Positions run from 4 to 7.
    ''' </summary>
    Function InitializeVSSAdminAddShadowStorageData() As MyCommandItemCollection
        Dim MyCommandItemCollection As New MyCommandItemCollection
        MyCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        MyCommandItemCollection.IsEndOfBranch = True
        MyCommandItemCollection.CurrentlySelectedItemIndex = -1
        Dim MyCommandItem As New MyCommandItem
        ' Starts at -1 so the first increment yields index 0 for For Volume.
        Dim cmdItemIndex As Integer = -1
        ' Starts at 3, so For is 4, On 5, Maximum Size 6 and Help 7.
        Dim cmdItemSyntaxPosition As Integer = 3

        ' For Volume, On Volume and Maximum Size each set ConcatenateTextValueToPrevText together
        ' with a switch ending in '='.
        MyCommandItem = InitializeMyCommandItem()
        cmdItemIndex += 1
        cmdItemSyntaxPosition += 1
        ' For and On are both required, and both switches end in '=' and carry their value.
        MyCommandItem.Index = cmdItemIndex : MyCommandItem.DisplayName = "For Volume" : MyCommandItem.Switch = "/for=" : MyCommandItem.BrowseDialogType = BrowseDialogTypeStruct.Folder : MyCommandItem.IsRequired = True : MyCommandItem.InputControlType = InputControlTypeEnum.TextBox : MyCommandItem.ConcatenateTextValueToPrevText = True : MyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : MyCommandItem.SyntaxPosition = cmdItemSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(cmdItemIndex)
        MyCommandItemCollection.Item(cmdItemIndex) = MyCommandItem
        ' A new item is fetched before On Volume is set up, so the fields of the For Volume entry
        ' are not edited again through this variable.
        MyCommandItem = InitializeMyCommandItem()
        cmdItemIndex += 1
        cmdItemSyntaxPosition += 1
        MyCommandItem.Index = cmdItemIndex : MyCommandItem.DisplayName = "On Volume" : MyCommandItem.Switch = "/on=" : MyCommandItem.BrowseDialogType = BrowseDialogTypeStruct.Folder : MyCommandItem.IsRequired = True : MyCommandItem.InputControlType = InputControlTypeEnum.TextBox : MyCommandItem.ConcatenateTextValueToPrevText = True : MyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : MyCommandItem.SyntaxPosition = cmdItemSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(cmdItemIndex)
        MyCommandItemCollection.Item(cmdItemIndex) = MyCommandItem
        MyCommandItem = InitializeMyCommandItem()
        cmdItemIndex += 1
        cmdItemSyntaxPosition += 1
        ' Optional, unlike For and On.
        MyCommandItem.Index = cmdItemIndex : MyCommandItem.DisplayName = "Maximum Size" : MyCommandItem.Switch = "/maxsize=" : MyCommandItem.InputControlType = InputControlTypeEnum.TextBox : MyCommandItem.ConcatenateTextValueToPrevText = True : MyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : MyCommandItem.SyntaxPosition = cmdItemSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(cmdItemIndex)
        MyCommandItemCollection.Item(cmdItemIndex) = MyCommandItem
        ' Help is built with New rather than InitializeMyCommandItem, so only the fields on the
        ' next assignment line are set on it.
        Dim HelpCommandItem As New MyCommandItem
        cmdItemIndex += 1
        cmdItemSyntaxPosition += 1
        HelpCommandItem.Index = cmdItemIndex : HelpCommandItem.DisplayName = "Help" : HelpCommandItem.Switch = "/?" : HelpCommandItem.ExecuteOnDBLClick = True : HelpCommandItem.PermanentBgColor = globalHelpItemBackgroundColoR_ : HelpCommandItem.IsHelpItem = True : HelpCommandItem.SyntaxPosition = cmdItemSyntaxPosition
        ' Preserve keeps the three options already stored while the array grows to index 3.
        ReDim Preserve MyCommandItemCollection.Item(cmdItemIndex)
        MyCommandItemCollection.Item(cmdItemIndex) = HelpCommandItem
        ' Four items end at index 3, so Count is 4. It must come after the last ReDim.
        MyCommandItemCollection.Count = cmdItemIndex + 1

        ' The array now holds four items, and Count is 4 to match.
        Return MyCommandItemCollection
    End Function
End Module
