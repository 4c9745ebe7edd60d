' Builds the display form: a required folder path, an optional check box with the ShowSddl switch,
' and Help, on consecutive syntax positions after the caller's globalNextSyntaxPosition_. It
' copies the global into a local and never writes it back, so the caller's value is unchanged on
' return.
Option Explicit On

Module Initialize_DFSUtil_Property_Security_Descriptor_Display_Data
    Public Function InitializeDFSUtilPropertySecurityDescriptorDisplayData() As MyCommandItemCollection
        Dim myItem As MyCommandItem
        ' Leaf forms set this False with IsEndOfBranch True; -1 means no item starts selected.
        InitializeDFSUtilPropertySecurityDescriptorDisplayData.ExtractDataOfSelectedItemOnly = False
        InitializeDFSUtilPropertySecurityDescriptorDisplayData.IsEndOfBranch = True
        InitializeDFSUtilPropertySecurityDescriptorDisplayData.CurrentlySelectedItemIndex = -1
        With myItem
            Dim myIndex As Integer = -1
            ' If the security descriptor menu calls this with the global at 3, the path gets 4,
            ' the check box 5 and Help 6.
            Dim mySyntaxPositioN_ As Integer = globalNextSyntaxPosition_

            ' Each item starts from InitializeMyCommandItem, then gets the next index and position
            ' before its other fields are set.
            myItem = InitializeMyCommandItem()
            myIndex = myIndex + 1
            mySyntaxPositioN_ = mySyntaxPositioN_ + 1
            myItem.Index = myIndex
            myItem.DisplayName = "UNC path of DFS Folder"
            myItem.InputControlType = InputControlTypeEnum.TextBox
            myItem.IsRequired = True
            myItem.AutoQuote = True
            myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            myItem.SyntaxPosition = mySyntaxPositioN_
            ReDim Preserve InitializeDFSUtilPropertySecurityDescriptorDisplayData.Item(myIndex)
            InitializeDFSUtilPropertySecurityDescriptorDisplayData.Item(myIndex) = myItem

            myItem = InitializeMyCommandItem()
            myIndex = myIndex + 1
            mySyntaxPositioN_ = mySyntaxPositioN_ + 1
            myItem.Index = myIndex
            myItem.DisplayName = "Display the security descriptor using SDDL"
            myItem.Switch = "ShowSddl"
            myItem.InputControlType = InputControlTypeEnum.CheckBox
            myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            myItem.SyntaxPosition = mySyntaxPositioN_
            ReDim Preserve InitializeDFSUtilPropertySecurityDescriptorDisplayData.Item(myIndex)
            InitializeDFSUtilPropertySecurityDescriptorDisplayData.Item(myIndex) = myItem

            ' Help is created with New instead of InitializeMyCommandItem and is flagged as the
            ' help item with the help background colour.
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
            ReDim Preserve InitializeDFSUtilPropertySecurityDescriptorDisplayData.Item(myIndex)
            InitializeDFSUtilPropertySecurityDescriptorDisplayData.Item(myIndex) = myHelpItem
            ' Three items with a last index of 2 give a Count of 3.
            InitializeDFSUtilPropertySecurityDescriptorDisplayData.Count = myIndex + 1
        End With
    End Function
End Module
