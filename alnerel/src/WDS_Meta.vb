' Builds the option tables for several wdsutil commands, each public function returning a
' MyCommandItemCollection whose Item array holds switches, input controls, colors and syntax
' positions. Every leaf builder ends its list with a Help entry for /?.
' InitializeWdsUtilDisableData is the one branch builder: it calls the server and transport-server
' builders and hangs their collections on its two entries through SubCommandsCollection. Every
' builder bumps the shared counter globalNextSyntaxPosition_ on entry, so the positions an item
' receives depend on the counter's value when it is called, and so on call order.
Option Explicit On
Imports System

''' <summary>
''' Leaf collection for delete-autoadddevices: an optional quoted server name, a required device
''' type chosen from three values, and Help.
''' </summary>
Module WdsUtil_Delete_AutoAddDevices
    '''''''''''''''''''''''''''''''''''''''''''''' globalInitializationfunction_1
    Public Function InitializeWdsUtilDeleteAutoAddDevicesData() As MyCommandItemCollection
        Dim itemData As New MyCommandItemCollection
        '''' flags
        itemData.ExtractDataOfSelectedItemOnly = False
        itemData.IsEndOfBranch = True
        ' -1 lies outside the Item array, so the collection starts with no item marked as
        ' selected.
        itemData.CurrentlySelectedItemIndex = -1
        '''' actual data
        Dim item As New MyCommandItem
        Dim index As Integer = -1

        ' The shared counter is bumped before it is copied, so the first item lands two past its
        ' old value. With the counter at 10 on entry it becomes 11; the server item gets 12,
        ' Device Type 13 and Help 14. The local copy is then incremented without writing back, so
        ' the counter stays at 11 on return.
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
        Dim nextSyntaxPosition As Integer = globalNextSyntaxPosition_

        ' Each entry starts from a fresh InitializeMyCommandItem result, so settings made on the
        ' previous item are not carried over.
        item = InitializeMyCommandItem()
        index = index + 1
        nextSyntaxPosition = nextSyntaxPosition + 1

        item.Index = index
        item.DisplayName = "Server name "
        item.Switch = "/server:"
        ' The server item carries group 67 in every builder in this file, as /progress carries 65
        ' and /verbose 66, so the same option keeps one group number across commands.
        item.SharedValuesGroupIndex = 67
        item.InputControlType = InputControlTypeEnum.TextBox
        item.AutoQuote = True
        item.ConcatenateTextValueToPrevText = True 'If Not, then separate the current Display_ClassName_ with the next by a space
        item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item.SyntaxPosition = nextSyntaxPosition

        ' Preserve keeps the items already stored. The array grows one slot per item, and its
        ' upper bound always equals index.
        ReDim Preserve itemData.Item(index)
        itemData.Item(index) = item

        item = InitializeMyCommandItem()
        index = index + 1
        nextSyntaxPosition = nextSyntaxPosition + 1

        item.Index = index
        item.DisplayName = "Device Type"
        item.Switch = "/devicetype:"
        item.InputControlType = InputControlTypeEnum.TextAndComboBox
        item.IsRequired = True
        ' The (True, True) call comes before each run of SetComboBoxData calls in this file. Each
        ' entry then takes its number from a (False, False) call made as it is added, so the three
        ' device types are numbered in the order written. The readable label is passed first and
        ' the short token second.
        IncrementComboIndex(True, True)
        SetComboBoxData(item.ComboBoxItems, "Pending Devices", "pendingdevices", IncrementComboIndex(False, False))
        SetComboBoxData(item.ComboBoxItems, "Rejected Devices", "rejecteddevices", IncrementComboIndex(False, False))
        SetComboBoxData(item.ComboBoxItems, "Approved Devices", "approveddevices", IncrementComboIndex(False, False))
        item.ConcatenateTextValueToPrevText = True 'If Not, then separate the current Display_ClassName_ with the next by a space
        item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item.SyntaxPosition = nextSyntaxPosition

        ReDim Preserve itemData.Item(index)
        itemData.Item(index) = item

        '''' help
        Dim Help As New MyCommandItem


        ' Help still advances index and the local position, so it takes the slot and position
        ' right after the last option.
        index = index + 1
        nextSyntaxPosition = nextSyntaxPosition + 1

        Help.Index = index
        Help.DisplayName = "Help"
        Help.Switch = "/?"
        Help.ExecuteOnDBLClick = True
        Help.PermanentBgColor = globalHelpItemBackgroundColoR_
        Help.IsHelpItem = True
        Help.SyntaxPosition = nextSyntaxPosition


        ReDim Preserve itemData.Item(index)
        itemData.Item(index) = Help

        ' Count is one more than the last index: indexes 0, 1 and 2 give Count 3, matching the
        ' array length.
        itemData.Count = index + 1

        InitializeWdsUtilDeleteAutoAddDevicesData = itemData
    End Function

End Module

''' <summary>
''' Leaf collection for disable-server: /progress and /verbose check boxes, an optional quoted
''' server name, and Help.
''' </summary>
Module WdsUtil_Disable_Server
    '''''''''''''''''''''''''''''''''''''''''''''' globalInitializationfunction_1
    Public Function InitializeWdsUtilDisableServerData() As MyCommandItemCollection
        Dim itemData As New MyCommandItemCollection
        '''' flags
        itemData.ExtractDataOfSelectedItemOnly = False
        itemData.IsEndOfBranch = True
        itemData.CurrentlySelectedItemIndex = -1
        '''' actual data
        Dim item As New MyCommandItem
        Dim index As Integer = -1

        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
        Dim nextSyntaxPosition As Integer = globalNextSyntaxPosition_

        item = InitializeMyCommandItem()
        index = index + 1
        nextSyntaxPosition = nextSyntaxPosition + 1

        item.Index = index
        item.DisplayName = "Display progress status"
        item.Switch = "/progress"
        item.SharedValuesGroupIndex = 65
        item.InputControlType = InputControlTypeEnum.CheckBox
        item.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        ' The fixed position 2 ignores the counter, yet nextSyntaxPosition was still incremented
        ' above, so later items skip numbers. With the counter at 20 on entry the local copy is
        ' 21. Progress and verbose advance it unused to 22 and 23, so the server item gets 24 and
        ' Help 25.
        item.SyntaxPosition = 2 'on top regardless

        ReDim Preserve itemData.Item(index)
        itemData.Item(index) = item

        item = InitializeMyCommandItem()
        index = index + 1
        nextSyntaxPosition = nextSyntaxPosition + 1

        item.Index = index
        item.DisplayName = "Display verbose output"
        item.Switch = "/verbose"
        item.SharedValuesGroupIndex = 66
        item.InputControlType = InputControlTypeEnum.CheckBox
        item.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        ' A fixed 3 keeps /verbose right after /progress at 2, whatever value the shared counter
        ' holds.
        item.SyntaxPosition = 3 'on top regardless

        ReDim Preserve itemData.Item(index)
        itemData.Item(index) = item

        item = InitializeMyCommandItem()
        index = index + 1
        nextSyntaxPosition = nextSyntaxPosition + 1

        item.Index = index
        item.DisplayName = "Server name "
        item.Switch = "/server:"
        item.SharedValuesGroupIndex = 67
        item.InputControlType = InputControlTypeEnum.TextBox
        item.AutoQuote = True
        item.ConcatenateTextValueToPrevText = True 'If Not, then separate the current Display_ClassName_ with the next by a space
        item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item.SyntaxPosition = nextSyntaxPosition

        ReDim Preserve itemData.Item(index)
        itemData.Item(index) = item

        '''' help
        Dim Help As New MyCommandItem


        index = index + 1
        nextSyntaxPosition = nextSyntaxPosition + 1

        Help.Index = index
        Help.DisplayName = "Help"
        Help.Switch = "/?"
        Help.ExecuteOnDBLClick = True
        Help.PermanentBgColor = globalHelpItemBackgroundColoR_
        Help.IsHelpItem = True
        Help.SyntaxPosition = nextSyntaxPosition


        ReDim Preserve itemData.Item(index)
        itemData.Item(index) = Help

        ' Indexes 0 to 3 give Count 4.
        itemData.Count = index + 1

        InitializeWdsUtilDisableServerData = itemData
    End Function
End Module

''' <summary>
''' Item for item the same as InitializeWdsUtilDisableServerData. When InitializeWdsUtilDisableData
''' calls both, they start from the same counter value and so produce the same positions.
''' </summary>
Module WdsUtil_Disable_TransportServer
    '''''''''''''''''''''''''''''''''''''''''''''' globalInitializationfunction_1
    Public Function InitializeWdsUtilDisableTransportServerData() As MyCommandItemCollection
        Dim itemData As New MyCommandItemCollection
        '''' flags
        itemData.ExtractDataOfSelectedItemOnly = False
        itemData.IsEndOfBranch = True
        itemData.CurrentlySelectedItemIndex = -1
        '''' actual data
        Dim item As New MyCommandItem
        Dim index As Integer = -1

        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
        Dim nextSyntaxPosition As Integer = globalNextSyntaxPosition_

        item = InitializeMyCommandItem()
        index = index + 1
        nextSyntaxPosition = nextSyntaxPosition + 1

        item.Index = index
        item.DisplayName = "Display progress status"
        item.Switch = "/progress"
        item.SharedValuesGroupIndex = 65
        item.InputControlType = InputControlTypeEnum.CheckBox
        item.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        ' Same fixed slot as /progress in every builder that has it, so this option sits at
        ' position 2 under whichever command is chosen.
        item.SyntaxPosition = 2 'on top regardless

        ReDim Preserve itemData.Item(index)
        itemData.Item(index) = item

        item = InitializeMyCommandItem()
        index = index + 1
        nextSyntaxPosition = nextSyntaxPosition + 1

        item.Index = index
        item.DisplayName = "Display verbose output"
        item.Switch = "/verbose"
        item.SharedValuesGroupIndex = 66
        item.InputControlType = InputControlTypeEnum.CheckBox
        item.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        item.SyntaxPosition = 3 'on top regardless

        ReDim Preserve itemData.Item(index)
        itemData.Item(index) = item

        item = InitializeMyCommandItem()
        index = index + 1
        nextSyntaxPosition = nextSyntaxPosition + 1

        item.Index = index
        item.DisplayName = "Server name "
        item.Switch = "/server:"
        item.SharedValuesGroupIndex = 67
        item.InputControlType = InputControlTypeEnum.TextBox
        item.AutoQuote = True
        item.ConcatenateTextValueToPrevText = True 'If Not, then separate the current Display_ClassName_ with the next by a space
        item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item.SyntaxPosition = nextSyntaxPosition

        ReDim Preserve itemData.Item(index)
        itemData.Item(index) = item

        '''' help
        Dim Help As New MyCommandItem


        index = index + 1
        nextSyntaxPosition = nextSyntaxPosition + 1

        Help.Index = index
        Help.DisplayName = "Help"
        Help.Switch = "/?"
        Help.ExecuteOnDBLClick = True
        Help.PermanentBgColor = globalHelpItemBackgroundColoR_
        Help.IsHelpItem = True
        Help.SyntaxPosition = nextSyntaxPosition


        ReDim Preserve itemData.Item(index)
        itemData.Item(index) = Help

        ' Four items at indexes 0 to 3, Count 4.
        itemData.Count = index + 1

        InitializeWdsUtilDisableTransportServerData = itemData
    End Function

End Module

''' <summary>
''' Branch collection for disable with two entries, server and transport server, each leading to its
''' own leaf collection.
''' </summary>
Module WdsUtil_Disable
    '''''''''''''''''''''''''''''''''''''''''''''' globalInitializationfunction_1
    Public Function InitializeWdsUtilDisableData() As MyCommandItemCollection
        Dim itemData As New MyCommandItemCollection
        '''' flags
        itemData.ExtractDataOfSelectedItemOnly = True
        itemData.CurrentlySelectedItemIndex = -1
        '''' actual data
        Dim index As Integer = -1


        ' The counter advances by 3 here, not by 1. From 10 it goes to 13, which both entries take
        ' as their position. Each child then bumps it to 14; in the server child, progress and
        ' verbose use up 15 and 16, the server item gets 17 and Help 18.
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 3
        Dim nextSyntaxPosition As Integer = globalNextSyntaxPosition_

        index = index + 1
        ' Both child builders must see the same starting counter. This assignment, repeated after
        ' the server child has bumped the counter to 14, sets it back to 13.
        globalNextSyntaxPosition_ = nextSyntaxPosition

        ' Fields are written straight onto the array slot after ReDim Preserve, without
        ' InitializeMyCommandItem, so each entry has only the fields set here.
        ReDim Preserve itemData.Item(index)
        itemData.Item(index).DisplayName = "server"
        itemData.Item(index).Description = "Disable all Windows Deployment services on a specified server "
        itemData.Item(index).SyntaxPosition = nextSyntaxPosition
        itemData.Item(index).Switch = "/disable-server"
        itemData.Item(index).Index = index
        ' The child builder runs now and its result is stored on the entry, so the whole subtree
        ' exists once this function returns. The call also moves the shared counter on by one.
        itemData.Item(index).SubCommandsCollection = InitializeWdsUtilDisableServerData()

        index = index + 1
        ' Without this reset the transport-server child would start from 14 instead of 13. All its
        ' positions would then be one higher than the server child's, for example server name 18
        ' and Help 19.
        globalNextSyntaxPosition_ = nextSyntaxPosition

        ReDim Preserve itemData.Item(index)
        itemData.Item(index).DisplayName = "transport server"
        itemData.Item(index).Description = "Disable all Windows Deployment services on a specified transport server "
        itemData.Item(index).SyntaxPosition = nextSyntaxPosition
        itemData.Item(index).Switch = "/disable-transportserver "
        itemData.Item(index).Index = index
        itemData.Item(index).SubCommandsCollection = InitializeWdsUtilDisableTransportServerData()

        ' Two entries give Count 2; this branch list has no Help entry.
        itemData.Count = index + 1

        InitializeWdsUtilDisableData = itemData
    End Function
End Module

''' <summary>
''' Leaf for disconnect-client: a required quoted client ID, an optional server name, a /force check
''' box, and Help.
''' </summary>
Module WdsUtil_DisconnectClient
    '''''''''''''''''''''''''''''''''''''''''''''' globalInitializationfunction_1
    Public Function InitializeWdsUtilDisconnectClientData() As MyCommandItemCollection
        Dim itemData As New MyCommandItemCollection
        '''' flags
        itemData.ExtractDataOfSelectedItemOnly = False
        itemData.IsEndOfBranch = True
        itemData.CurrentlySelectedItemIndex = -1
        '''' actual data
        Dim item As New MyCommandItem
        Dim index As Integer = -1

        ' With counter value c on entry, Client ID gets c+2, the server name c+3, /force c+4 and
        ' Help c+5.
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
        Dim nextSyntaxPosition As Integer = globalNextSyntaxPosition_

        item = InitializeMyCommandItem()
        index = index + 1
        nextSyntaxPosition = nextSyntaxPosition + 1

        item.Index = index
        item.DisplayName = "Client ID"
        item.Switch = "/clientid:"
        item.InputControlType = InputControlTypeEnum.TextBox
        ' The client ID is required here, while the server item is left optional in every builder
        ' in this file.
        item.IsRequired = True
        item.AutoQuote = True
        item.ConcatenateTextValueToPrevText = True 'If Not, then separate the current Display_ClassName_ with the next by a space
        item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item.SyntaxPosition = nextSyntaxPosition

        ReDim Preserve itemData.Item(index)
        itemData.Item(index) = item

        item = InitializeMyCommandItem()
        index = index + 1
        nextSyntaxPosition = nextSyntaxPosition + 1

        item.Index = index
        item.DisplayName = "Server name "
        item.Switch = "/server:"
        item.SharedValuesGroupIndex = 67
        item.InputControlType = InputControlTypeEnum.TextBox
        item.AutoQuote = True
        item.ConcatenateTextValueToPrevText = True 'If Not, then separate the current Display_ClassName_ with the next by a space
        item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item.SyntaxPosition = nextSyntaxPosition

        ReDim Preserve itemData.Item(index)
        itemData.Item(index) = item

        item = InitializeMyCommandItem()
        index = index + 1
        nextSyntaxPosition = nextSyntaxPosition + 1

        item.Index = index
        item.DisplayName = "Stop installation completely without using a fallback method"
        item.Switch = "/force"
        item.InputControlType = InputControlTypeEnum.CheckBox
        item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item.SyntaxPosition = nextSyntaxPosition

        ReDim Preserve itemData.Item(index)
        itemData.Item(index) = item

        '''' help
        Dim Help As New MyCommandItem


        index = index + 1
        nextSyntaxPosition = nextSyntaxPosition + 1

        Help.Index = index
        Help.DisplayName = "Help"
        Help.Switch = "/?"
        Help.ExecuteOnDBLClick = True
        Help.PermanentBgColor = globalHelpItemBackgroundColoR_
        Help.IsHelpItem = True
        Help.SyntaxPosition = nextSyntaxPosition


        ReDim Preserve itemData.Item(index)
        itemData.Item(index) = Help

        ' Indexes 0 to 3 give Count 4.
        itemData.Count = index + 1

        InitializeWdsUtilDisconnectClientData = itemData
    End Function
End Module

''' <summary>
''' Leaf for get-alldevices: /progress and /verbose, a forest yes or no choice, a referral server
''' name, and Help.
''' </summary>
Module WdsUtil_Get_AllDevices
    '''''''''''''''''''''''''''''''''''''''''''''' globalInitializationfunction_1
    Public Function InitializeWdsUtilGetAllDevicesData() As MyCommandItemCollection
        Dim itemData As New MyCommandItemCollection
        '''' flags
        itemData.ExtractDataOfSelectedItemOnly = False
        itemData.IsEndOfBranch = True
        itemData.CurrentlySelectedItemIndex = -1
        '''' actual data
        Dim item As New MyCommandItem
        Dim index As Integer = -1

        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
        Dim nextSyntaxPosition As Integer = globalNextSyntaxPosition_

        item = InitializeMyCommandItem()
        index = index + 1
        nextSyntaxPosition = nextSyntaxPosition + 1

        item.Index = index
        item.DisplayName = "Display progress status"
        item.Switch = "/progress"
        item.SharedValuesGroupIndex = 65
        item.InputControlType = InputControlTypeEnum.CheckBox
        item.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        item.SyntaxPosition = 2 'on top regardless

        ReDim Preserve itemData.Item(index)
        itemData.Item(index) = item

        item = InitializeMyCommandItem()
        index = index + 1
        nextSyntaxPosition = nextSyntaxPosition + 1

        item.Index = index
        item.DisplayName = "Display verbose output"
        item.Switch = "/verbose"
        item.SharedValuesGroupIndex = 66
        item.InputControlType = InputControlTypeEnum.CheckBox
        item.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        item.SyntaxPosition = 3 'on top regardless

        ReDim Preserve itemData.Item(index)
        itemData.Item(index) = item

        item = InitializeMyCommandItem()
        index = index + 1
        nextSyntaxPosition = nextSyntaxPosition + 1

        item.Index = index
        item.DisplayName = "include entire forest "
        item.Switch = "/forest:"
        item.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' The combo numbering is set up again for this list. Its two entries are numbered in
        ' order, yes first, and each passes its readable label before its short token.
        IncrementComboIndex(True, True)
        SetComboBoxData(item.ComboBoxItems, "include the entire forest ", "yes", IncrementComboIndex(False, False))
        SetComboBoxData(item.ComboBoxItems, "restrict to the local domain (default)", "no", IncrementComboIndex(False, False))
        item.ConcatenateTextValueToPrevText = True 'If Not, then separate the current Display_ClassName_ with the next by a space
        item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' Progress and verbose already moved the local position, so with counter c on entry
        ' /forest: gets c+4, the referral server c+5 and Help c+6.
        item.SyntaxPosition = nextSyntaxPosition

        ReDim Preserve itemData.Item(index)
        itemData.Item(index) = item

        item = InitializeMyCommandItem()
        index = index + 1
        nextSyntaxPosition = nextSyntaxPosition + 1

        item.Index = index
        item.DisplayName = "Referral server name "
        ' The referral server has no SharedValuesGroupIndex, unlike /server:, so it does not join
        ' group 67.
        item.Switch = "/referralserver:"
        item.InputControlType = InputControlTypeEnum.TextBox
        item.AutoQuote = True
        item.ConcatenateTextValueToPrevText = True 'If Not, then separate the current Display_ClassName_ with the next by a space
        item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item.SyntaxPosition = nextSyntaxPosition

        ReDim Preserve itemData.Item(index)
        itemData.Item(index) = item

        '''' help
        Dim Help As New MyCommandItem


        index = index + 1
        nextSyntaxPosition = nextSyntaxPosition + 1

        Help.Index = index
        Help.DisplayName = "Help"
        Help.Switch = "/?"
        Help.ExecuteOnDBLClick = True
        Help.PermanentBgColor = globalHelpItemBackgroundColoR_
        Help.IsHelpItem = True
        Help.SyntaxPosition = nextSyntaxPosition


        ReDim Preserve itemData.Item(index)
        itemData.Item(index) = Help

        ' Indexes 0 to 4 give Count 5.
        itemData.Count = index + 1

        InitializeWdsUtilGetAllDevicesData = itemData
    End Function
End Module

''' <summary>
''' Leaf for get-allimagegroups: /progress, /verbose, a server name, a /detailed check box, and
''' Help.
''' </summary>
Module WdsUtil_Get_AllImageGroups
    '''''''''''''''''''''''''''''''''''''''''''''' globalInitializationfunction_1
    Public Function InitializeWdsUtilGetAllImageGroupsData() As MyCommandItemCollection
        Dim itemData As New MyCommandItemCollection
        '''' flags
        itemData.ExtractDataOfSelectedItemOnly = False
        itemData.IsEndOfBranch = True
        itemData.CurrentlySelectedItemIndex = -1
        '''' actual data
        Dim item As New MyCommandItem
        Dim index As Integer = -1

        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
        Dim nextSyntaxPosition As Integer = globalNextSyntaxPosition_

        item = InitializeMyCommandItem()
        index = index + 1
        nextSyntaxPosition = nextSyntaxPosition + 1

        item.Index = index
        item.DisplayName = "Display progress status"
        item.Switch = "/progress"
        item.SharedValuesGroupIndex = 65
        item.InputControlType = InputControlTypeEnum.CheckBox
        item.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        item.SyntaxPosition = 2 'on top regardless

        ReDim Preserve itemData.Item(index)
        itemData.Item(index) = item

        item = InitializeMyCommandItem()
        index = index + 1
        nextSyntaxPosition = nextSyntaxPosition + 1

        item.Index = index
        item.DisplayName = "Display verbose output"
        item.Switch = "/verbose"
        item.SharedValuesGroupIndex = 66
        item.InputControlType = InputControlTypeEnum.CheckBox
        item.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        item.SyntaxPosition = 3 'on top regardless

        ReDim Preserve itemData.Item(index)
        itemData.Item(index) = item

        item = InitializeMyCommandItem()
        index = index + 1
        nextSyntaxPosition = nextSyntaxPosition + 1

        item.Index = index
        item.DisplayName = "server name "
        item.Switch = "/server:"
        item.SharedValuesGroupIndex = 67
        item.InputControlType = InputControlTypeEnum.TextBox
        item.AutoQuote = True
        item.ConcatenateTextValueToPrevText = True 'If Not, then separate the current Display_ClassName_ with the next by a space
        item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' Progress and verbose advance the local position, so with counter c on entry the server
        ' gets c+4, /detailed c+5 and Help c+6.
        item.SyntaxPosition = nextSyntaxPosition

        ReDim Preserve itemData.Item(index)
        itemData.Item(index) = item

        item = InitializeMyCommandItem()
        index = index + 1
        nextSyntaxPosition = nextSyntaxPosition + 1

        item.Index = index
        item.DisplayName = "Return image metadata from each image"
        item.Switch = "/detailed"
        item.InputControlType = InputControlTypeEnum.CheckBox
        item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item.SyntaxPosition = nextSyntaxPosition

        ReDim Preserve itemData.Item(index)
        itemData.Item(index) = item

        '''' help
        Dim Help As New MyCommandItem


        index = index + 1
        nextSyntaxPosition = nextSyntaxPosition + 1

        Help.Index = index
        Help.DisplayName = "Help"
        Help.Switch = "/?"
        Help.ExecuteOnDBLClick = True
        Help.PermanentBgColor = globalHelpItemBackgroundColoR_
        Help.IsHelpItem = True
        Help.SyntaxPosition = nextSyntaxPosition


        ReDim Preserve itemData.Item(index)
        itemData.Item(index) = Help

        ' Indexes 0 to 4 give Count 5.
        itemData.Count = index + 1

        InitializeWdsUtilGetAllImageGroupsData = itemData
    End Function
End Module

' Module WdsUtil_Get_AllImages stands twice; the copy in WdsUtil.Get-AllImages.vb is built.
#If False Then
''' <summary>
''' This module sits inside #If False, so it is not compiled, and edits here have no effect on the
''' build while that condition stands.
''' </summary>
Module WdsUtil_Get_AllImages
    '''''''''''''''''''''''''''''''''''''''''''''' globalInitializationfunction_1
    Public Function InitializeWdsUtilGetAllImagesData() As MyCommandItemCollection
        Dim itemData As New MyCommandItemCollection
        '''' flags
        itemData.ExtractDataOfSelectedItemOnly = False
        itemData.IsEndOfBranch = True
        itemData.CurrentlySelectedItemIndex = -1
        '''' actual data
        Dim item As New MyCommandItem
        Dim index As Integer = -1

        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
        ' If it were compiled, counter c on entry would give the server c+2, /show: c+3, /detailed
        ' c+4 and Help c+5.
        Dim nextSyntaxPosition As Integer = globalNextSyntaxPosition_

        item = InitializeMyCommandItem()
        index = index + 1
        nextSyntaxPosition = nextSyntaxPosition + 1

        item.Index = index
        item.DisplayName = "server name "
        item.Switch = "/server:"
        item.SharedValuesGroupIndex = 67
        item.InputControlType = InputControlTypeEnum.TextBox
        item.AutoQuote = True
        item.ConcatenateTextValueToPrevText = True 'If Not, then separate the current Display_ClassName_ with the next by a space
        item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item.SyntaxPosition = nextSyntaxPosition

        ReDim Preserve itemData.Item(index)
        itemData.Item(index) = item

        item = InitializeMyCommandItem()
        index = index + 1
        nextSyntaxPosition = nextSyntaxPosition + 1

        item.Index = index
        item.DisplayName = "type of images to show"
        item.Switch = "/show:"
        item.InputControlType = InputControlTypeEnum.TextAndComboBox
        item.IsRequired = True
        ' The four /show: entries are numbered in the order written: boot, Install, legacyris,
        ' then all.
        IncrementComboIndex(True, True)
        SetComboBoxData(item.ComboBoxItems, " return only boot images", "boot", IncrementComboIndex(False, False))
        SetComboBoxData(item.ComboBoxItems, " return install images and information about the image groups that contain them", "Install", IncrementComboIndex(False, False))
        SetComboBoxData(item.ComboBoxItems, " return only Remote Installation Services (RIS) images", "legacyris", IncrementComboIndex(False, False))
        SetComboBoxData(item.ComboBoxItems, " return boot, install, and RIS image information ", "all", IncrementComboIndex(False, False))
        item.ConcatenateTextValueToPrevText = True 'If Not, then separate the current Display_ClassName_ with the next by a space
        item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item.SyntaxPosition = nextSyntaxPosition

        ReDim Preserve itemData.Item(index)
        itemData.Item(index) = item

        item = InitializeMyCommandItem()
        index = index + 1
        nextSyntaxPosition = nextSyntaxPosition + 1

        item.Index = index
        item.DisplayName = "Return image metadata from each image"
        item.Switch = "/detailed"
        item.InputControlType = InputControlTypeEnum.CheckBox
        item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item.SyntaxPosition = nextSyntaxPosition

        ReDim Preserve itemData.Item(index)
        itemData.Item(index) = item

        '''' help
        Dim Help As New MyCommandItem


        index = index + 1
        nextSyntaxPosition = nextSyntaxPosition + 1

        Help.Index = index
        Help.DisplayName = "Help"
        Help.Switch = "/?"
        Help.ExecuteOnDBLClick = True
        Help.PermanentBgColor = globalHelpItemBackgroundColoR_
        Help.IsHelpItem = True
        Help.SyntaxPosition = nextSyntaxPosition


        ReDim Preserve itemData.Item(index)
        itemData.Item(index) = Help

        ' Indexes 0 to 3 give Count 4.
        itemData.Count = index + 1

        InitializeWdsUtilGetAllImagesData = itemData
    End Function
End Module
#End If
