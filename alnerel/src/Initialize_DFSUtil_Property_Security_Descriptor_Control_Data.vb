' Fills a flat form of input fields in order, each on the next syntax position after the one the
' caller left in globalNextSyntaxPosition_. Each item is built in myItem and copied into a slot
' that ReDim Preserve adds. The form ends with a Help entry and an item count.
Option Explicit On

Module Initialize_DFSUtil_Property_Security_Descriptor_Control_Data
    ''' <summary>
    ''' Builds the leaf form for the control action: a required link path, the protect/unprotect
    ''' pair and Help. It reads globalNextSyntaxPosition_ but never changes it, working only on a local
    ''' copy.
    ''' </summary>
    Public Function InitializeDFSUtilPropertySecurityDescriptorControlData() As MyCommandItemCollection
        Dim myItem As MyCommandItem
        ' Leaf forms set this False and IsEndOfBranch True, the reverse of the menus that call
        ' them; -1 means no item starts selected.
        InitializeDFSUtilPropertySecurityDescriptorControlData.ExtractDataOfSelectedItemOnly = False
        InitializeDFSUtilPropertySecurityDescriptorControlData.IsEndOfBranch = True
        InitializeDFSUtilPropertySecurityDescriptorControlData.CurrentlySelectedItemIndex = -1
        With myItem
            Dim myIndex As Integer = -1
            ' Called from the security descriptor menu while the global is 3, the path gets 4,
            ' Protect 5, Un-Protect 6 and Help 7.
            Dim mySyntaxPositioN_ As Integer = globalNextSyntaxPosition_

            ' Each item starts from InitializeMyCommandItem, so any field not set below keeps the
            ' value that call returns.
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
            ReDim Preserve InitializeDFSUtilPropertySecurityDescriptorControlData.Item(myIndex)
            InitializeDFSUtilPropertySecurityDescriptorControlData.Item(myIndex) = myItem

            myItem = InitializeMyCommandItem()
            myIndex = myIndex + 1
            mySyntaxPositioN_ = mySyntaxPositioN_ + 1
            myItem.Index = myIndex
            myItem.DisplayName = "Protect"
            myItem.Switch = "protect"
            ' Protect and Un-Protect each name the other's switch in ExclusiveList, so the pair is
            ' marked as mutually exclusive; both are optional check boxes.
            myItem.ExclusiveList = "-unprotect-"
            myItem.InputControlType = InputControlTypeEnum.CheckBox
            myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            myItem.SyntaxPosition = mySyntaxPositioN_
            ReDim Preserve InitializeDFSUtilPropertySecurityDescriptorControlData.Item(myIndex)
            InitializeDFSUtilPropertySecurityDescriptorControlData.Item(myIndex) = myItem

            myItem = InitializeMyCommandItem()
            myIndex = myIndex + 1
            mySyntaxPositioN_ = mySyntaxPositioN_ + 1
            myItem.Index = myIndex
            myItem.DisplayName = "Un-Protect"
            myItem.Switch = "unprotect"
            myItem.ExclusiveList = "-protect-"
            myItem.InputControlType = InputControlTypeEnum.CheckBox
            myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            myItem.SyntaxPosition = mySyntaxPositioN_
            ReDim Preserve InitializeDFSUtilPropertySecurityDescriptorControlData.Item(myIndex)
            InitializeDFSUtilPropertySecurityDescriptorControlData.Item(myIndex) = myItem

            ' Help is made with New instead of InitializeMyCommandItem, marked as the help item
            ' with its own background colour, and takes the position after the last field.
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
            ReDim Preserve InitializeDFSUtilPropertySecurityDescriptorControlData.Item(myIndex)
            InitializeDFSUtilPropertySecurityDescriptorControlData.Item(myIndex) = myHelpItem
            ' Four items with a last index of 3 give a Count of 4.
            InitializeDFSUtilPropertySecurityDescriptorControlData.Count = myIndex + 1
        End With
    End Function
End Module
