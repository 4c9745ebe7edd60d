Option Explicit On

''' <summary>
''' The only member is one public function whose name is also its return variable, so each
''' assignment to its members fills the collection it returns.
''' </summary>
Module Initialize_DFSUtil_Property_Security_Descriptor_Grant_Data
    ''' <summary>
    ''' Builds the grant form. It matches the deny form and adds a replace checkbox before Help. It
    ''' uses a local copy of globalNextSyntaxPosition_ and leaves the global unchanged.
    ''' </summary>
    Public Function InitializeDFSUtilPropertySecurityDescriptorGrantData() As MyCommandItemCollection
        ' One working item is reused for the five ordinary fields. It is replaced by
        ' InitializeMyCommandItem's result before each field, so each field starts from that
        ' result and not from the previous field's settings.
        Dim myItem As MyCommandItem
        ' False because these items are not alternatives. Path, account and permissions are all
        ' marked required, so more than one item supplies data.
        InitializeDFSUtilPropertySecurityDescriptorGrantData.ExtractDataOfSelectedItemOnly = False
        ' None of the items below gets a SubCommandsCollection, so this form is the last level of
        ' its branch.
        InitializeDFSUtilPropertySecurityDescriptorGrantData.IsEndOfBranch = True
        ' No field is selected at start, since -1 lies below the first valid index.
        InitializeDFSUtilPropertySecurityDescriptorGrantData.CurrentlySelectedItemIndex = -1
        With myItem
            ' myIndex is also the array's upper bound. It is raised before each ReDim Preserve, so
            ' the first field lands at 0 and each later field in the next slot.
            Dim myIndex As Integer = -1
            ' Entering with 3 gives path 4, account 5, permissions 6, protect 7, unprotect 8,
            ' replace 9 and Help 10.
            Dim mySyntaxPositioN_ As Integer = globalNextSyntaxPosition_

            myItem = InitializeMyCommandItem()
            myIndex = myIndex + 1
            ' The position is raised before it is stored, so the first field gets the caller's
            ' level plus one and never shares a position with the Grant keyword.
            mySyntaxPositioN_ = mySyntaxPositioN_ + 1
            myItem.Index = myIndex
            myItem.DisplayName = "Link UNC Path"
            myItem.InputControlType = InputControlTypeEnum.TextBox
            myItem.IsRequired = True
            myItem.AutoQuote = True
            ' Every ordinary field uses the group 1 colour. Only Help uses the help colour.
            myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            myItem.SyntaxPosition = mySyntaxPositioN_
            ' Preserve keeps the fields already stored while the array grows by one. Growing to
            ' myIndex before storing at myIndex keeps the write in range.
            ReDim Preserve InitializeDFSUtilPropertySecurityDescriptorGrantData.Item(myIndex)
            InitializeDFSUtilPropertySecurityDescriptorGrantData.Item(myIndex) = myItem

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
            ReDim Preserve InitializeDFSUtilPropertySecurityDescriptorGrantData.Item(myIndex)
            InitializeDFSUtilPropertySecurityDescriptorGrantData.Item(myIndex) = myItem

            myItem = InitializeMyCommandItem()
            myIndex = myIndex + 1
            mySyntaxPositioN_ = mySyntaxPositioN_ + 1
            myItem.Index = myIndex
            myItem.DisplayName = "Permissions"
            ' The colon is the switch, and both concatenate flags join the switch and the value to
            ' the account name above. Keep Account Name directly before this item.
            myItem.Switch = ":"
            myItem.InputControlType = InputControlTypeEnum.TextBox
            myItem.IsRequired = True
            myItem.AutoQuote = True
            ' This field is the only one in the form that sets either concatenate flag.
            myItem.ConcatenateTextValueToPrevText = True
            myItem.ConcatenateSwitchToPrevText = True
            myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            myItem.SyntaxPosition = mySyntaxPositioN_
            ReDim Preserve InitializeDFSUtilPropertySecurityDescriptorGrantData.Item(myIndex)
            InitializeDFSUtilPropertySecurityDescriptorGrantData.Item(myIndex) = myItem

            myItem = InitializeMyCommandItem()
            myIndex = myIndex + 1
            mySyntaxPositioN_ = mySyntaxPositioN_ + 1
            myItem.Index = myIndex
            myItem.DisplayName = "Protect the DACL from inheritance"
            myItem.Switch = "protect"
            ' Each checkbox of the pair names the other's switch between dashes. Renaming one
            ' means updating the other's list.
            myItem.ExclusiveList = "-unprotect-"
            ' Checkbox fields set neither IsRequired nor AutoQuote, unlike the three text boxes
            ' above.
            myItem.InputControlType = InputControlTypeEnum.CheckBox
            myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            myItem.SyntaxPosition = mySyntaxPositioN_
            ReDim Preserve InitializeDFSUtilPropertySecurityDescriptorGrantData.Item(myIndex)
            InitializeDFSUtilPropertySecurityDescriptorGrantData.Item(myIndex) = myItem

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
            ReDim Preserve InitializeDFSUtilPropertySecurityDescriptorGrantData.Item(myIndex)
            InitializeDFSUtilPropertySecurityDescriptorGrantData.Item(myIndex) = myItem

            myItem = InitializeMyCommandItem()
            myIndex = myIndex + 1
            mySyntaxPositioN_ = mySyntaxPositioN_ + 1
            myItem.Index = myIndex
            myItem.DisplayName = "Replace Existing ACE"
            ' Replace has no exclusive list, so it can be ticked together with either protect
            ' choice.
            myItem.Switch = "replace"
            ' Replace is the last ordinary field, so Help still follows it. Adding a field after
            ' Help would break the rule that Help holds the highest index and position.
            myItem.InputControlType = InputControlTypeEnum.CheckBox
            myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            myItem.SyntaxPosition = mySyntaxPositioN_
            ReDim Preserve InitializeDFSUtilPropertySecurityDescriptorGrantData.Item(myIndex)
            InitializeDFSUtilPropertySecurityDescriptorGrantData.Item(myIndex) = myItem

            ' Help starts from New MyCommandItem rather than InitializeMyCommandItem, so it begins
            ' with the type's own defaults and not with what that function returns.
            Dim myHelpItem As New MyCommandItem
            With myHelpItem
                myIndex = myIndex + 1
                mySyntaxPositioN_ = mySyntaxPositioN_ + 1
                .Index = myIndex
                .DisplayName = "Help"
                .Switch = "/?"
                ' Help is the only item in this form set to run on double-click, and the only one
                ' flagged IsHelpItem.
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = mySyntaxPositioN_
            End With
            ' This is the same grow-then-store step as the fields, here for the seventh slot,
            ' index 6.
            ReDim Preserve InitializeDFSUtilPropertySecurityDescriptorGrantData.Item(myIndex)
            InitializeDFSUtilPropertySecurityDescriptorGrantData.Item(myIndex) = myHelpItem
            ' Seven items with indexes 0 to 6, so Count is 7.
            InitializeDFSUtilPropertySecurityDescriptorGrantData.Count = myIndex + 1
        End With
    End Function
End Module
