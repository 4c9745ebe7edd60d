''' <summary>
''' Builds the DiskRAID associate command as a branch of three choices, controllers, ports and
''' targets, each with a leaf list built by one of the other three modules here. Each leaf list
''' holds an "add" checkbox, not marked required, followed by a required text box for the numbers to
''' associate. That text box carries no switch. The branch gives all three choices one syntax
''' position and resets globalNextSyntaxPosition_ to it before each leaf initializer runs, so the
''' three leaf lists receive identical positions.
''' </summary>
Module DiskRAID_Associate
    Public Function InitializeDiskRAIDAssociateData() As MyCommandItemCollection
        Dim myCmdCol As New MyCommandItemCollection
        With myCmdCol
            .extractDataOfSelectedItemOnly = True
            .currentlySelectedItemIndex = -1
            Dim count As Integer = -1
            ' Worked example: entering with the global at 20 raises it to 21, which every choice
            ' uses as its syntaxPosition. Each leaf initializer then raises 21 to 22 and numbers
            ' its items 23 and 24, and the global ends at 22.
            globalNextSyntaxPosition_ += 1
            Dim itemSyntaxPosition As Integer = globalNextSyntaxPosition_
            count += 1
            ' This reset keeps sibling choices on the same base. Dropping it would make each leaf
            ' list start one higher than the previous one, for example 24 and 25 for the ports
            ' list.
            globalNextSyntaxPosition_ = itemSyntaxPosition
            ReDim Preserve .item(count)
            .item(count).displayName = "controllers"
            .item(count).fullName = "Add to or replace the list of controllers that are associated with the currently selected Logical Unit Number (LUN)"
            .item(count).syntaxPosition = itemSyntaxPosition
            .item(count).switch = "controllers"
            ' index mirrors the choice's slot in the item array, 0 to 2 here.
            .item(count).index = count
            ' The child collection is built at this assignment, so the reset above must come
            ' before it.
            .item(count).subCommandsCollection = InitializeDiskRAIDAssociateControllersData()
            count += 1
            globalNextSyntaxPosition_ = itemSyntaxPosition
            ReDim Preserve .item(count)
            .item(count).displayName = "ports"
            .item(count).fullName = "Add to or replace the list of controller ports that are associated with the currently selected Logical Unit Number (LUN)"
            .item(count).syntaxPosition = itemSyntaxPosition
            .item(count).switch = "ports"
            .item(count).index = count
            .item(count).subCommandsCollection = InitializeDiskRAIDAssociatePortsData()
            count += 1
            globalNextSyntaxPosition_ = itemSyntaxPosition
            ReDim Preserve .item(count)
            .item(count).displayName = "targets"
            .item(count).fullName = "Add to or replace the list of iSCSI targets that are associated with the currently selected Logical Unit Number (LUN)"
            .item(count).syntaxPosition = itemSyntaxPosition
            .item(count).switch = "targets"
            .item(count).index = count
            .item(count).subCommandsCollection = InitializeDiskRAIDAssociateTargetsData()
            ' .count becomes 3 for the three choices.
            .count = count + 1
        End With
        Return myCmdCol
    End Function
End Module

''' <summary>
''' Leaf list for the controllers choice: the add checkbox at index 0 and the required
''' controller-number text box at index 1.
''' </summary>
Module DiskRAID_Associate_Controllers
    Public Function InitializeDiskRAIDAssociateControllersData() As MyCommandItemCollection
        Dim myCmdCol As New MyCommandItemCollection
        Dim myCmdItem As New MyCommandItem
        With myCmdCol
            .extractDataOfSelectedItemOnly = False
            .isEndOfBranch = True
            .currentlySelectedItemIndex = -1
            Dim count As Integer = -1
            globalNextSyntaxPosition_ += 1
            ' Because the branch resets the global just before calling this function, this base is
            ' the same one the ports and targets lists receive.
            Dim itemSyntaxPosition As Integer = globalNextSyntaxPosition_
            myCmdItem = InitializeMyCommandItem()
            count += 1
            itemSyntaxPosition += 1
            myCmdItem.index = count
            myCmdItem.displayName = "add"
            myCmdItem.switch = "add"
            myCmdItem.inputControlType = Declarations.InputControlTypeEnum.CheckBox
            myCmdItem.permanentBgColor = globalItemGroup_1_BackgroundColoR_
            myCmdItem.syntaxPosition = itemSyntaxPosition
            ReDim Preserve .item(count) 'check for uninitialized values
            .item(count) = myCmdItem
            myCmdItem = InitializeMyCommandItem()
            count += 1
            itemSyntaxPosition += 1
            myCmdItem.index = count
            myCmdItem.displayName = "controller number(s)"
            ' This text box is given no switch, unlike the add checkbox before it.
            myCmdItem.inputControlType = Declarations.InputControlTypeEnum.TextBox
            myCmdItem.isRequired = True
            myCmdItem.permanentBgColor = globalItemGroup_1_BackgroundColoR_
            myCmdItem.syntaxPosition = itemSyntaxPosition
            ReDim Preserve .item(count) 'check for uninitialized values
            .item(count) = myCmdItem
            .count = count + 1
        End With
        Return myCmdCol
    End Function
End Module
''' <summary>
''' Leaf list for the ports choice. It matches the controllers list except for the text box label,
''' which asks for controller and port number pairs.
''' </summary>
Module DiskRAID_Associate_Ports
    Public Function InitializeDiskRAIDAssociatePortsData() As MyCommandItemCollection
        Dim myCmdCol As New MyCommandItemCollection
        Dim myCmdItem As New MyCommandItem
        With myCmdCol
            .extractDataOfSelectedItemOnly = False
            .isEndOfBranch = True
            .currentlySelectedItemIndex = -1
            Dim count As Integer = -1
            globalNextSyntaxPosition_ += 1
            Dim itemSyntaxPosition As Integer = globalNextSyntaxPosition_
            myCmdItem = InitializeMyCommandItem()
            count += 1
            itemSyntaxPosition += 1
            myCmdItem.index = count
            myCmdItem.displayName = "add"
            myCmdItem.switch = "add"
            myCmdItem.inputControlType = Declarations.InputControlTypeEnum.CheckBox
            myCmdItem.permanentBgColor = globalItemGroup_1_BackgroundColoR_
            myCmdItem.syntaxPosition = itemSyntaxPosition
            ReDim Preserve .item(count) 'check for uninitialized values
            .item(count) = myCmdItem
            myCmdItem = InitializeMyCommandItem()
            count += 1
            itemSyntaxPosition += 1
            myCmdItem.index = count
            myCmdItem.displayName = "controller - port number pair(s)"
            myCmdItem.inputControlType = Declarations.InputControlTypeEnum.TextBox
            myCmdItem.isRequired = True
            myCmdItem.permanentBgColor = globalItemGroup_1_BackgroundColoR_
            myCmdItem.syntaxPosition = itemSyntaxPosition
            ReDim Preserve .item(count) 'check for uninitialized values
            .item(count) = myCmdItem
            .count = count + 1
        End With
        Return myCmdCol
    End Function
End Module
''' <summary>
''' Leaf list for the targets choice, with the same layout and a text box asking for iSCSI target
''' numbers.
''' </summary>
Module DiskRAID_Associate_Targets
    Public Function InitializeDiskRAIDAssociateTargetsData() As MyCommandItemCollection
        Dim myCmdCol As New MyCommandItemCollection
        Dim myCmdItem As New MyCommandItem
        With myCmdCol
            .extractDataOfSelectedItemOnly = False
            .isEndOfBranch = True
            .currentlySelectedItemIndex = -1
            Dim count As Integer = -1
            globalNextSyntaxPosition_ += 1
            Dim itemSyntaxPosition As Integer = globalNextSyntaxPosition_
            myCmdItem = InitializeMyCommandItem()
            count += 1
            itemSyntaxPosition += 1
            myCmdItem.index = count
            myCmdItem.displayName = "add"
            myCmdItem.switch = "add"
            myCmdItem.inputControlType = Declarations.InputControlTypeEnum.CheckBox
            myCmdItem.permanentBgColor = globalItemGroup_1_BackgroundColoR_
            myCmdItem.syntaxPosition = itemSyntaxPosition
            ReDim Preserve .item(count) 'check for uninitialized values
            .item(count) = myCmdItem
            myCmdItem = InitializeMyCommandItem()
            count += 1
            itemSyntaxPosition += 1
            myCmdItem.index = count
            myCmdItem.displayName = "iSCSI target number(s)"
            myCmdItem.inputControlType = Declarations.InputControlTypeEnum.TextBox
            myCmdItem.isRequired = True
            myCmdItem.permanentBgColor = globalItemGroup_1_BackgroundColoR_
            myCmdItem.syntaxPosition = itemSyntaxPosition
            ReDim Preserve .item(count) 'check for uninitialized values
            .item(count) = myCmdItem
            ' .count is 2 here, as in the other two leaf lists.
            .count = count + 1
        End With
        Return myCmdCol
    End Function
End Module
