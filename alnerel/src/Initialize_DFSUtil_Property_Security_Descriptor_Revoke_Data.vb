Option Explicit On

''' <summary>
''' The module's one public function returns the revoke form. Its name is also its return variable,
''' so every member assignment below builds the returned collection.
''' </summary>
Module Initialize_DFSUtil_Property_Security_Descriptor_Revoke_Data
    ''' <summary>
    ''' Builds the revoke form: path, account, the granted/denied pair and Help. It has no
    ''' permissions field and no protect pair.
    ''' </summary>
    Public Function InitializeDFSUtilPropertySecurityDescriptorRevokeData() As MyCommandItemCollection
        ' One working item serves the four ordinary fields. It is replaced by
        ' InitializeMyCommandItem's result before each one, so each field starts from that result
        ' instead of the previous field's settings.
        Dim myItem As MyCommandItem
        ' False because path and account are both required, so the form's data comes from several
        ' items, not one chosen item.
        InitializeDFSUtilPropertySecurityDescriptorRevokeData.ExtractDataOfSelectedItemOnly = False
        ' No item here receives a SubCommandsCollection, so nothing lies below this form.
        InitializeDFSUtilPropertySecurityDescriptorRevokeData.IsEndOfBranch = True
        InitializeDFSUtilPropertySecurityDescriptorRevokeData.CurrentlySelectedItemIndex = -1
        With myItem
            ' Starting at -1 puts the first field at index 0. The index is raised before each
            ' ReDim Preserve because it is the new upper bound.
            Dim myIndex As Integer = -1
            ' Entering with 3 gives path 4, account 5, granted 6, denied 7 and Help 8. The global
            ' value itself is never changed.
            Dim mySyntaxPositioN_ As Integer = globalNextSyntaxPosition_

            myItem = InitializeMyCommandItem()
            myIndex = myIndex + 1
            ' The position is raised before use, so the path's position is one past the caller's
            ' Revoke keyword.
            mySyntaxPositioN_ = mySyntaxPositioN_ + 1
            myItem.Index = myIndex
            myItem.DisplayName = "Link UNC Path"
            myItem.InputControlType = InputControlTypeEnum.TextBox
            myItem.IsRequired = True
            myItem.AutoQuote = True
            myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            myItem.SyntaxPosition = mySyntaxPositioN_
            ' This grows the array by one slot and keeps the fields already stored. The next line
            ' fills the new last slot.
            ReDim Preserve InitializeDFSUtilPropertySecurityDescriptorRevokeData.Item(myIndex)
            InitializeDFSUtilPropertySecurityDescriptorRevokeData.Item(myIndex) = myItem

            myItem = InitializeMyCommandItem()
            myIndex = myIndex + 1
            mySyntaxPositioN_ = mySyntaxPositioN_ + 1
            myItem.Index = myIndex
            myItem.DisplayName = "Account Name"
            myItem.InputControlType = InputControlTypeEnum.TextBox
            myItem.IsRequired = True
            myItem.AutoQuote = True
            myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            myItem.SyntaxPosition = mySyntaxPositioN_
            ReDim Preserve InitializeDFSUtilPropertySecurityDescriptorRevokeData.Item(myIndex)
            InitializeDFSUtilPropertySecurityDescriptorRevokeData.Item(myIndex) = myItem

            ' Unlike Grant and Deny, Revoke has no Permissions field, so no item here sets either
            ' concatenate flag.
            myItem = InitializeMyCommandItem()
            myIndex = myIndex + 1
            mySyntaxPositioN_ = mySyntaxPositioN_ + 1
            myItem.Index = myIndex
            myItem.DisplayName = "Granted"
            myItem.Switch = "granted"
            ' Granted and Denied each list the other's switch between dashes, as the protect pair
            ' does elsewhere. Keep both lists in step when renaming.
            myItem.ExclusiveList = "-denied-"
            ' Like the other checkboxes, this one sets neither IsRequired nor AutoQuote.
            myItem.InputControlType = InputControlTypeEnum.CheckBox
            myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            myItem.SyntaxPosition = mySyntaxPositioN_
            ReDim Preserve InitializeDFSUtilPropertySecurityDescriptorRevokeData.Item(myIndex)
            InitializeDFSUtilPropertySecurityDescriptorRevokeData.Item(myIndex) = myItem

            myItem = InitializeMyCommandItem()
            myIndex = myIndex + 1
            mySyntaxPositioN_ = mySyntaxPositioN_ + 1
            myItem.Index = myIndex
            myItem.DisplayName = "Denied"
            myItem.Switch = "denied"
            myItem.ExclusiveList = "-granted-"
            myItem.InputControlType = InputControlTypeEnum.CheckBox
            myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            myItem.SyntaxPosition = mySyntaxPositioN_
            ReDim Preserve InitializeDFSUtilPropertySecurityDescriptorRevokeData.Item(myIndex)
            InitializeDFSUtilPropertySecurityDescriptorRevokeData.Item(myIndex) = myItem


            ' Help comes from New MyCommandItem, not InitializeMyCommandItem, so it starts from
            ' the type's defaults. It still follows the same index and position steps.
            Dim myHelpItem As New MyCommandItem
            With myHelpItem
                myIndex = myIndex + 1
                mySyntaxPositioN_ = mySyntaxPositioN_ + 1
                .Index = myIndex
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                ' Only Help is flagged as the help item and runs on double-click, and its colour
                ' is the help colour, not group 1.
                .IsHelpItem = True
                .SyntaxPosition = mySyntaxPositioN_
            End With
            ' This fills the fifth slot, index 4, making Help the last entry of the returned
            ' array.
            ReDim Preserve InitializeDFSUtilPropertySecurityDescriptorRevokeData.Item(myIndex)
            InitializeDFSUtilPropertySecurityDescriptorRevokeData.Item(myIndex) = myHelpItem

            ' Five items with indexes 0 to 4, so Count is 5.
            InitializeDFSUtilPropertySecurityDescriptorRevokeData.Count = myIndex + 1
        End With
    End Function
End Module
