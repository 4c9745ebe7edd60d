''' <summary>
''' Builds a fresh MyCommandItemCollection for the delete boundary command and returns it. It has
''' five entries: interface name, group address, group mask, scope name and help. Each entry is its
''' own New MyCommandItem, stored in the slot that matches its Index, with syntax positions running
''' from 6 to 10. Only the interface is required, and the other three fields may be left empty.
''' </summary>
Module Routing_IP_Delete_Boundary

''' <summary>
''' Parameter list for delete boundary. Only the interface name is required.
''' </summary>
Public Function InitializeNetshRoutingIPDeleteBoundaryData() As MyCommandItemCollection

    ' The collection is created with New, and Count is set before ReDim sizes the array. Both
    ' values have to describe the same five slots.
    Dim cl As New MyCommandItemCollection
    ' Five entries need an upper bound of 4.
    cl.Count = 5

    ReDim cl.Item(4)

    ' These three values match the settings in every other list of this document.
    cl.ExtractDataOfSelectedItemOnly = False
    cl.IsEndOfBranch = True
    cl.CurrentlySelectedItemIndex = -1

    '*****************************************************************************************
    Dim int As New MyCommandItem

    ' Index equals the slot the entry is stored in. Keep the two equal when inserting or moving
    ' entries.
    int.Index = 0
    int.DisplayName = "Interface Name"
    int.Switch = "name="
    ' Group 43 ties this name to the other interface name entries in these files.
    int.SharedValuesGroupIndex = 43
    int.ConcatenateTextValueToPrevText = True
    int.InputControlType = InputControlTypeEnum.TextBox
    int.BrowseDialogType = BrowseDialogTypeStruct.NicName
    int.AutoQuote = True
    int.IsRequired = True
    ' The interface uses colour group 3, while the boundary fields use group 1.
    int.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
    ' Parameters start at position 6 in this list and run to help at 10.
    int.SyntaxPosition = 6
    cl.Item(0) = int

    '*****************************************************************************************
    Dim grpaddr As New MyCommandItem

    ' Group address, group mask and scope name set no IsRequired, so all three are optional. Each
    ' is quoted and concatenated like the interface name.
    grpaddr.Index = 1
    grpaddr.DisplayName = "Group Address"
    grpaddr.Switch = "grpaddr="
    grpaddr.ConcatenateTextValueToPrevText = True
    grpaddr.InputControlType = InputControlTypeEnum.TextBox
    grpaddr.AutoQuote = True
    grpaddr.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
    grpaddr.SyntaxPosition = 7
    cl.Item(1) = grpaddr

    '*****************************************************************************************
    Dim grpmask As New MyCommandItem

    grpmask.Index = 2
    grpmask.DisplayName = "Group Mask"
    grpmask.Switch = "grpmask="
    grpmask.InputControlType = InputControlTypeEnum.TextBox
    grpmask.AutoQuote = True
    grpmask.ConcatenateTextValueToPrevText = True
    grpmask.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
    grpmask.SyntaxPosition = 8
    cl.Item(2) = grpmask

    '*****************************************************************************************
    Dim scopename As New MyCommandItem
    
    scopename.Index = 3
    scopename.DisplayName = "Scope Name"
    scopename.Switch = "scopename="
    scopename.InputControlType = InputControlTypeEnum.TextBox
    scopename.AutoQuote = True
    scopename.ConcatenateTextValueToPrevText = True
    scopename.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
    scopename.SyntaxPosition = 9
    cl.Item(3) = scopename

    '*****************************************************************************************
    Dim help As New MyCommandItem

    ' Help uses "/?" as its switch, while the two route lists in this document use "?".
    help.Index = 4
    help.DisplayName = "Help"
    help.Switch = "/?"
    help.ExecuteOnDBLClick = True
    help.PermanentBgColor = globalHelpItemBackgroundColoR_
    help.IsHelpItem = True
    help.SyntaxPosition = 10
    cl.Item(4) = help

    ' Assigning cl to the function name sets the return value, which is returned when End Function
    ' is reached.
    InitializeNetshRoutingIPDeleteBoundaryData = cl

End Function

End Module
