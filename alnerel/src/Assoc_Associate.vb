''' <summary>
''' Builds a one-item command collection whose only entry is a required text box for a file type,
''' set as end of branch with selection index -1.
''' </summary>
Module Assoc_Associate
    Public Function InitializeAssocAssociateData() As MyCommandItemCollection
        InitializeAssocAssociateData = New MyCommandItemCollection
        InitializeAssocAssociateData.ExtractDataOfSelectedItemOnly = False
        InitializeAssocAssociateData.IsEndOfBranch = True
        InitializeAssocAssociateData.CurrentlySelectedItemIndex = -1
        Dim MyItem As New MyCommandItem
        Dim MyItemIndex As Int32 = -1
        ' Starts at 2 and is raised once before use, so the item gets syntax position 3; unlike
        ' the backup builders it does not read globalNextSyntaxPosition_.
        Dim myitemInputDropListCount As Int32 = 2


        '-----------------------------------------------------------------
        MyItem = InitializeMyCommandItem()
        MyItemIndex += 1
        myitemInputDropListCount += 1
        MyItem.Index = MyItemIndex
        MyItem.DisplayName = ".Ext=File Type"
        MyItem.IsRequired = True
        MyItem.InputControlType = InputControlTypeEnum.TextBox
        MyItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        MyItem.SyntaxPosition = myitemInputDropListCount
        ReDim Preserve InitializeAssocAssociateData.Item(MyItemIndex)
        InitializeAssocAssociateData.Item(MyItemIndex) = MyItem


        ' Count is one past the last index, here 1.
        InitializeAssocAssociateData.Count = MyItemIndex + 1

        Return InitializeAssocAssociateData

    End Function
End Module
