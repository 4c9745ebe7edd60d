' Fills the deny form field by field, giving each one the next syntax position after the value the
' caller left in globalNextSyntaxPosition_. The link path, account name and permissions are
' required text boxes. They are followed by two optional check boxes that exclude each other, then
' a Help entry. Each item is built in myItem and placed in a slot that ReDim Preserve adds, and
' the count is set from the final index.
Option Explicit On

Module Initialize_DFSUtil_Property_Security_Descriptor_Deny_Data
    ''' <summary>
    ''' Builds the deny form: link path, account, permissions, the protect pair and Help. It uses a
    ''' local copy of globalNextSyntaxPosition_ and leaves the global unchanged.
    ''' </summary>
    Public Function InitializeDFSUtilPropertySecurityDescriptorDenyData() As MyCommandItemCollection
        Dim myItem As MyCommandItem
        ' False here with IsEndOfBranch True marks this as a leaf form, unlike the menu that calls
        ' it; -1 leaves nothing selected.
        InitializeDFSUtilPropertySecurityDescriptorDenyData.ExtractDataOfSelectedItemOnly = False
        InitializeDFSUtilPropertySecurityDescriptorDenyData.IsEndOfBranch = True
        InitializeDFSUtilPropertySecurityDescriptorDenyData.CurrentlySelectedItemIndex = -1
        With myItem
            Dim myIndex As Integer = -1
            ' With the global at 3, the path gets 4, the account 5, the permissions 6, the protect
            ' pair 7 and 8, and Help 9.
            Dim mySyntaxPositioN_ As Integer = globalNextSyntaxPosition_

            ' Each item starts from InitializeMyCommandItem, so any field not set below comes from
            ' what that call returns.
            myItem = InitializeMyCommandItem()
            myIndex = myIndex + 1
            mySyntaxPositioN_ = mySyntaxPositioN_ + 1
            myItem.Index = myIndex
            myItem.DisplayName = "Link UNC Path"
            myItem.InputControlType = InputControlTypeEnum.TextBox
            myItem.IsRequired = True
            myItem.AutoQuote = True
            myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            myItem.SyntaxPosition = mySyntaxPositioN_
            ReDim Preserve InitializeDFSUtilPropertySecurityDescriptorDenyData.Item(myIndex)
            InitializeDFSUtilPropertySecurityDescriptorDenyData.Item(myIndex) = myItem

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
            ReDim Preserve InitializeDFSUtilPropertySecurityDescriptorDenyData.Item(myIndex)
            InitializeDFSUtilPropertySecurityDescriptorDenyData.Item(myIndex) = myItem

            myItem = InitializeMyCommandItem()
            myIndex = myIndex + 1
            mySyntaxPositioN_ = mySyntaxPositioN_ + 1
            myItem.Index = myIndex
            myItem.DisplayName = "Permissions"
            ' Permissions is the only field with a colon as its switch and both concatenation
            ' flags set, so its switch and value are flagged to join onto the account text before
            ' it.
            myItem.Switch = ":"
            myItem.InputControlType = InputControlTypeEnum.TextBox
            myItem.IsRequired = True
            myItem.AutoQuote = True
            myItem.ConcatenateTextValueToPrevText = True
            myItem.ConcatenateSwitchToPrevText = True
            myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            myItem.SyntaxPosition = mySyntaxPositioN_
            ReDim Preserve InitializeDFSUtilPropertySecurityDescriptorDenyData.Item(myIndex)
            InitializeDFSUtilPropertySecurityDescriptorDenyData.Item(myIndex) = myItem

            myItem = InitializeMyCommandItem()
            myIndex = myIndex + 1
            mySyntaxPositioN_ = mySyntaxPositioN_ + 1
            myItem.Index = myIndex
            myItem.DisplayName = "Protect the DACL from inheritance"
            myItem.Switch = "protect"
            ' Protect and Un-Protect name each other's switch in ExclusiveList, so the pair is
            ' marked as mutually exclusive.
            myItem.ExclusiveList = "-unprotect-"
            myItem.InputControlType = InputControlTypeEnum.CheckBox
            myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            myItem.SyntaxPosition = mySyntaxPositioN_
            ReDim Preserve InitializeDFSUtilPropertySecurityDescriptorDenyData.Item(myIndex)
            InitializeDFSUtilPropertySecurityDescriptorDenyData.Item(myIndex) = myItem

            myItem = InitializeMyCommandItem()
            myIndex = myIndex + 1
            mySyntaxPositioN_ = mySyntaxPositioN_ + 1
            myItem.Index = myIndex
            myItem.DisplayName = "Un-Protect the DACL from inheritance"
            myItem.Switch = "unprotect"
            myItem.ExclusiveList = "-protect-"
            myItem.InputControlType = InputControlTypeEnum.CheckBox
            myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            myItem.SyntaxPosition = mySyntaxPositioN_
            ReDim Preserve InitializeDFSUtilPropertySecurityDescriptorDenyData.Item(myIndex)
            InitializeDFSUtilPropertySecurityDescriptorDenyData.Item(myIndex) = myItem

            ' Help is built with New rather than InitializeMyCommandItem, flagged as the help item
            ' with its own colour, and takes the position after the last check box.
            Dim myHelpItem As New MyCommandItem
            With myHelpItem
                myIndex = myIndex + 1
                mySyntaxPositioN_ = mySyntaxPositioN_ + 1
                .Index = myIndex
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = mySyntaxPositioN_
            End With
            ReDim Preserve InitializeDFSUtilPropertySecurityDescriptorDenyData.Item(myIndex)
            InitializeDFSUtilPropertySecurityDescriptorDenyData.Item(myIndex) = myHelpItem
            ' Six items with a last index of 5 give a Count of 6.
            InitializeDFSUtilPropertySecurityDescriptorDenyData.Count = myIndex + 1
        End With
    End Function
End Module
