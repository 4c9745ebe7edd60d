''' <summary>
''' Builds the option tables for a set of DiskRAID commands, one module per command or subcommand,
''' each with a single Initialize...Data function that returns a MyCommandItemCollection of
''' MyCommandItem entries. Each entry describes an input control, its switch, whether it is
''' required, its combo choices and its colors. Leaf builders mark their collection as the end of a
''' branch and add items in order. The Dissociate builder instead makes a selector collection whose
''' three items each hold a leaf collection built by the three Dissociate leaf modules. Every
''' builder shares the global counter globalNextSyntaxPosition_ and bumps it once on entry, so the
''' order of calls decides the positions each builder hands out; the Dissociate builder rewinds it
''' before each child so sibling branches start from the same base.
''' </summary>
Module DiskRAID_Detail
    ''' <summary>
    ''' Returns the leaf collection for detail: a required object combo and an optional verbose
    ''' check box. With globalNextSyntaxPosition_ at 10 on entry, the counter is left at 11 and the
    ''' two items get SyntaxPosition 12 and 13.
    ''' </summary>
    Function InitializeDiskRAIDDetailData() As MyCommandItemCollection
        Dim DiskRAIDDetailData As MyCommandItemCollection = New MyCommandItemCollection
        ' False in every leaf builder in this file; only the Dissociate selector, whose items each
        ' carry a sub-collection, sets it True.
        DiskRAIDDetailData.ExtractDataOfSelectedItemOnly = False
        DiskRAIDDetailData.IsEndOfBranch = True 'this is true if there are no sub commands under this command
        DiskRAIDDetailData.CurrentlySelectedItemIndex = -1 'No selection currently
        ' This placeholder is replaced by InitializeMyCommandItem before each item, so none of its
        ' own values are stored.
        Dim MyCmd As MyCommandItem = New MyCommandItem
        ' i holds the index of the last item added; starting at -1 makes the first i += 1 give
        ' index 0, and Count is later set to i + 1.
        Dim i As Integer = -1
        ' Bumps the shared counter once for this builder. Leaf builders never write the counter
        ' back, so the per-item positions below live only in the local copy and the global moves
        ' by exactly one per call.
        globalNextSyntaxPosition_ += 1
        ' Local copy that advances once per item, so the first item sits one position after the
        ' bumped global value.
        Dim tempglobalNextSyntaxPosition As Integer = globalNextSyntaxPosition_
        'for Item #1 in the collection of MyCommandItems
        MyCmd = InitializeMyCommandItem()
        ' Getting a fresh item before each block keeps settings of one item from carrying into the
        ' next one stored in the array.
        i += 1
        tempglobalNextSyntaxPosition += 1
        MyCmd.Index = i
        MyCmd.DisplayName = "object"
        MyCmd.InputControlType = InputControlTypeEnum.ComboBox
        MyCmd.IsRequired = True
        ' IncrementComboIndex(True, True) is called once before this combo's entries, as before
        ' every combo in this file; each SetComboBoxData call then takes
        ' IncrementComboIndex(False, False) as its index argument, and those are evaluated in the
        ' order the lines appear.
        IncrementComboIndex(True, True)
        ' Each entry pairs a description with the keyword for one object; lun below is also the
        ' name that the verbose item's dependency policy begins with.
        SetComboBoxData(MyCmd.ComboBoxItems, "currently selected host bus adapter (HBA) port", "hbaport", IncrementComboIndex(False, False))
        SetComboBoxData(MyCmd.ComboBoxItems, "currently selected iSCSI initiator adapter", "iadapter", IncrementComboIndex(False, False))
        SetComboBoxData(MyCmd.ComboBoxItems, "currently selected iSCSI initiator portal", "iportal", IncrementComboIndex(False, False))
        SetComboBoxData(MyCmd.ComboBoxItems, "currently selected provider", "provider", IncrementComboIndex(False, False))
        SetComboBoxData(MyCmd.ComboBoxItems, "currently selected subsystem", "subsystem", IncrementComboIndex(False, False))
        SetComboBoxData(MyCmd.ComboBoxItems, "currently selected controller", "controller", IncrementComboIndex(False, False))
        SetComboBoxData(MyCmd.ComboBoxItems, "currently selected controller port", "port", IncrementComboIndex(False, False))
        SetComboBoxData(MyCmd.ComboBoxItems, "currently selected drive, including the occupying LUNs", "drive", IncrementComboIndex(False, False))
        SetComboBoxData(MyCmd.ComboBoxItems, "currently selected LUN, including the contributing drives", "lun", IncrementComboIndex(False, False))
        SetComboBoxData(MyCmd.ComboBoxItems, "currently selected iSCSI target portal", "tportal", IncrementComboIndex(False, False))
        SetComboBoxData(MyCmd.ComboBoxItems, "currently selected iSCSI target", "target", IncrementComboIndex(False, False))
        SetComboBoxData(MyCmd.ComboBoxItems, "currently selected iSCSI target portal group", "tpgroup", IncrementComboIndex(False, False))
        MyCmd.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' SyntaxPosition comes from the local copy, not the global, so it reflects this item's
        ' place in the builder's own sequence.
        MyCmd.SyntaxPosition = tempglobalNextSyntaxPosition
        ' ReDim Preserve grows Item to i + 1 elements while keeping earlier ones, so the array is
        ' resized once per item instead of being sized up front.
        ReDim Preserve DiskRAIDDetailData.Item(i)
        DiskRAIDDetailData.Item(i) = MyCmd

        'for Item #2 in the collection of MyCommandItems
        MyCmd = InitializeMyCommandItem()
        i += 1
        tempglobalNextSyntaxPosition += 1
        MyCmd.Index = i
        MyCmd.DisplayName = "verbose"
        MyCmd.Switch = "verbose"
        ' The policy string begins with lun, the keyword of one of the object choices above, tying
        ' this check box to that choice.
        MyCmd.DependencyPolicies = "lun^14~24"
        ' The check box is not marked IsRequired, so only the object combo must be filled in.
        MyCmd.InputControlType = InputControlTypeEnum.CheckBox
        MyCmd.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCmd.SyntaxPosition = tempglobalNextSyntaxPosition
        ReDim Preserve DiskRAIDDetailData.Item(i)
        DiskRAIDDetailData.Item(i) = MyCmd

        ' Count is the number of stored items, one more than the last zero-based index: two items
        ' leave i at 1 and Count at 2.
        DiskRAIDDetailData.Count = i + 1
        Return DiskRAIDDetailData
    End Function
End Module
Module DiskRAID_Dissociate_Controllers
    ''' <summary>
    ''' Leaf for the controllers branch of Dissociate. Its single required text box has no Switch
    ''' set, unlike most items in this file.
    ''' </summary>
    Function InitializeDiskRAIDDissociateControllersData() As MyCommandItemCollection
        Dim DiskRAIDDissociateControllersData As MyCommandItemCollection = New MyCommandItemCollection
        DiskRAIDDissociateControllersData.ExtractDataOfSelectedItemOnly = False
        DiskRAIDDissociateControllersData.IsEndOfBranch = True 'this is true if there are no sub commands under this command
        DiskRAIDDissociateControllersData.CurrentlySelectedItemIndex = -1 'No selection currently
        Dim MyCmd As MyCommandItem = New MyCommandItem
        Dim i As Integer = -1
        ' This builder is called from InitializeDiskRAIDDissociateData right after that function
        ' rewinds the global counter, so this bump lands on the same value for each Dissociate
        ' leaf.
        globalNextSyntaxPosition_ += 1
        Dim tempglobalNextSyntaxPosition As Integer = globalNextSyntaxPosition_
        'for Item #1 in the collection of MyCommandItems
        MyCmd = InitializeMyCommandItem()
        i += 1
        tempglobalNextSyntaxPosition += 1
        MyCmd.Index = i
        MyCmd.DisplayName = "controller number(s)"
        MyCmd.InputControlType = InputControlTypeEnum.TextBox
        MyCmd.IsRequired = True
        MyCmd.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' Worked example: with the Dissociate selector at base 6, this leaf bumps the global to 7
        ' and gives its one item position 8.
        MyCmd.SyntaxPosition = tempglobalNextSyntaxPosition
        ReDim Preserve DiskRAIDDissociateControllersData.Item(i)
        DiskRAIDDissociateControllersData.Item(i) = MyCmd

        ' One item, so i ends at 0 and Count is 1.
        DiskRAIDDissociateControllersData.Count = i + 1
        Return DiskRAIDDissociateControllersData
    End Function
End Module
Module DiskRAID_Dissociate_Ports
    ''' <summary>
    ''' Leaf for the ports branch of Dissociate, built the same way as the controllers leaf with one
    ''' required switchless text box.
    ''' </summary>
    Function InitializeDiskRAIDDissociatePortsData() As MyCommandItemCollection
        Dim DiskRAIDDissociatePortsData As MyCommandItemCollection = New MyCommandItemCollection
        DiskRAIDDissociatePortsData.ExtractDataOfSelectedItemOnly = False
        DiskRAIDDissociatePortsData.IsEndOfBranch = True 'this is true if there are no sub commands under this command
        DiskRAIDDissociatePortsData.CurrentlySelectedItemIndex = -1 'No selection currently
        Dim MyCmd As MyCommandItem = New MyCommandItem
        Dim i As Integer = -1
        globalNextSyntaxPosition_ += 1
        Dim tempglobalNextSyntaxPosition As Integer = globalNextSyntaxPosition_
        'for Item #1 in the collection of MyCommandItems
        MyCmd = InitializeMyCommandItem()
        i += 1
        tempglobalNextSyntaxPosition += 1
        MyCmd.Index = i
        ' The text box takes free text; no format for the controller-port pairs is checked in this
        ' builder.
        MyCmd.DisplayName = "controller - port number pair(s)"
        MyCmd.InputControlType = InputControlTypeEnum.TextBox
        MyCmd.IsRequired = True
        MyCmd.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCmd.SyntaxPosition = tempglobalNextSyntaxPosition
        ReDim Preserve DiskRAIDDissociatePortsData.Item(i)
        DiskRAIDDissociatePortsData.Item(i) = MyCmd

        DiskRAIDDissociatePortsData.Count = i + 1
        Return DiskRAIDDissociatePortsData
    End Function
End Module
Module DiskRAID_Dissociate_Targets
    ''' <summary>
    ''' Builds the leaf collection for dissociating targets. Its only item is a required free-text
    ''' list of iSCSI target numbers with no Switch.
    ''' </summary>
    Function InitializeDiskRAIDDissociateTargetsData() As MyCommandItemCollection
        Dim DiskRAIDDissociateTargetsData As MyCommandItemCollection = New MyCommandItemCollection
        DiskRAIDDissociateTargetsData.ExtractDataOfSelectedItemOnly = False
        DiskRAIDDissociateTargetsData.IsEndOfBranch = True 'this is true if there are no sub commands under this command
        DiskRAIDDissociateTargetsData.CurrentlySelectedItemIndex = -1 'No selection currently
        Dim MyCmd As MyCommandItem = New MyCommandItem
        Dim i As Integer = -1
        ' Same single bump as the other Dissociate leaves, so after the selector's rewind this
        ' leaf also produces the base plus one for the global and plus two for its item.
        globalNextSyntaxPosition_ += 1
        Dim tempglobalNextSyntaxPosition As Integer = globalNextSyntaxPosition_
        'for Item #1 in the collection of MyCommandItems
        MyCmd = InitializeMyCommandItem()
        i += 1
        tempglobalNextSyntaxPosition += 1
        MyCmd.Index = i
        MyCmd.DisplayName = "iSCSI target number(s)"
        MyCmd.InputControlType = InputControlTypeEnum.TextBox
        MyCmd.IsRequired = True
        MyCmd.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCmd.SyntaxPosition = tempglobalNextSyntaxPosition
        ReDim Preserve DiskRAIDDissociateTargetsData.Item(i)
        DiskRAIDDissociateTargetsData.Item(i) = MyCmd

        DiskRAIDDissociateTargetsData.Count = i + 1
        Return DiskRAIDDissociateTargetsData
    End Function
End Module
Module DiskRAID_Dissociate
    ''' <summary>
    ''' Builds the selector collection for dissociate: three items, each with a switch and the leaf
    ''' collection for it, with ExtractDataOfSelectedItemOnly True and IsEndOfBranch left at
    ''' whatever default the collection type has.
    ''' </summary>
    Function InitializeDiskRAIDDissociateData() As MyCommandItemCollection
        Dim DiskRAIDDissociateData As MyCommandItemCollection = New MyCommandItemCollection
        DiskRAIDDissociateData.ExtractDataOfSelectedItemOnly = True
        DiskRAIDDissociateData.CurrentlySelectedItemIndex = -1 'No selection is done currently.
        Dim i As Integer = -1
        ' Bumps the counter once for the selector level; tempglobalNextSyntaxPosition is never
        ' advanced here, so all three items share one SyntaxPosition.
        globalNextSyntaxPosition_ += 1
        Dim tempglobalNextSyntaxPosition As Integer = globalNextSyntaxPosition_
        i += 1
        ' For the first item the global already equals the local base, so this assignment changes
        ' nothing; it only matters for the later siblings.
        globalNextSyntaxPosition_ = tempglobalNextSyntaxPosition
        ' Fields are set directly on the new array element instead of through a filled MyCmd, and
        ' InitializeMyCommandItem is not called, so these items carry only the fields assigned
        ' below plus the type's own defaults.
        ReDim Preserve DiskRAIDDissociateData.Item(i)
        DiskRAIDDissociateData.Item(i).DisplayName = "controllers"
        DiskRAIDDissociateData.Item(i).FullName = "Add to or replace the list of controllers that are Dissociated with the currently selected LUN"
        DiskRAIDDissociateData.Item(i).SyntaxPosition = tempglobalNextSyntaxPosition
        DiskRAIDDissociateData.Item(i).Switch = "controllers"
        DiskRAIDDissociateData.Item(i).Index = i
        ' The child builder runs last in each block, after SyntaxPosition has been copied from the
        ' local base, so its bump of the global does not change this item's position.
        DiskRAIDDissociateData.Item(i).SubCommandsCollection = InitializeDiskRAIDDissociateControllersData()

        i += 1
        ' Rewinding undoes the previous child's bump. Example: global 5 on entry becomes 6; the
        ' controllers leaf moves it to 7 and numbers its item 8; this reset returns it to 6, so
        ' the ports leaf again yields 7 and 8.
        globalNextSyntaxPosition_ = tempglobalNextSyntaxPosition
        ReDim Preserve DiskRAIDDissociateData.Item(i)
        DiskRAIDDissociateData.Item(i).DisplayName = "ports"
        DiskRAIDDissociateData.Item(i).FullName = "Add to or replace the list of controller ports that are Dissociated with the currently selected LUN"
        DiskRAIDDissociateData.Item(i).SyntaxPosition = tempglobalNextSyntaxPosition
        DiskRAIDDissociateData.Item(i).Switch = "ports"
        DiskRAIDDissociateData.Item(i).Index = i
        DiskRAIDDissociateData.Item(i).SubCommandsCollection = InitializeDiskRAIDDissociatePortsData()

        i += 1
        ' Same rewind for the targets branch; after that child returns, the global is left at the
        ' base plus one, 7 in the example.
        globalNextSyntaxPosition_ = tempglobalNextSyntaxPosition
        ReDim Preserve DiskRAIDDissociateData.Item(i)
        DiskRAIDDissociateData.Item(i).DisplayName = "targets"
        DiskRAIDDissociateData.Item(i).FullName = "Add to or replace the list of iSCSI targets that are Dissociated with the currently selected LUN"
        DiskRAIDDissociateData.Item(i).SyntaxPosition = tempglobalNextSyntaxPosition
        DiskRAIDDissociateData.Item(i).Switch = "targets"
        DiskRAIDDissociateData.Item(i).Index = i
        DiskRAIDDissociateData.Item(i).SubCommandsCollection = InitializeDiskRAIDDissociateTargetsData()

        ' Three selector items, so i ends at 2 and Count is 3.
        DiskRAIDDissociateData.Count = i + 1

        Return DiskRAIDDissociateData
    End Function
End Module
Module DiskRAID_Extend
    ''' <summary>
    ''' Leaf for extend: required size and drives text boxes whose dependency policies name each
    ''' other's switch, plus an optional noerr check box.
    ''' </summary>
    Function InitializeDiskRAIDExtendData() As MyCommandItemCollection
        Dim DiskRAIDExtendData As MyCommandItemCollection = New MyCommandItemCollection
        DiskRAIDExtendData.ExtractDataOfSelectedItemOnly = False
        DiskRAIDExtendData.IsEndOfBranch = True 'this is true if there are no sub commands under this command
        DiskRAIDExtendData.CurrentlySelectedItemIndex = -1 'No selection currently
        Dim MyCmd As MyCommandItem = New MyCommandItem
        Dim i As Integer = -1
        globalNextSyntaxPosition_ += 1
        Dim tempglobalNextSyntaxPosition As Integer = globalNextSyntaxPosition_
        'for Item #1 in the collection of MyCommandItems
        MyCmd = InitializeMyCommandItem()
        i += 1
        tempglobalNextSyntaxPosition += 1
        MyCmd.Index = i
        MyCmd.DisplayName = "extension size(megabytes) "
        MyCmd.Switch = "size="
        ' The policy begins with drives=, the switch of the next item, while that item's policy
        ' begins with size=, so the two items refer to each other.
        MyCmd.DependencyPolicies = "drives=^14~0"
        MyCmd.InputControlType = InputControlTypeEnum.TextBox
        MyCmd.IsRequired = True
        MyCmd.AutoQuote = True
        ' The switch ends in '=' and ConcatenateTextValueToPrevText is set; every '=' switch in
        ' this file is paired with this flag.
        MyCmd.ConcatenateTextValueToPrevText = True
        MyCmd.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCmd.SyntaxPosition = tempglobalNextSyntaxPosition
        ReDim Preserve DiskRAIDExtendData.Item(i)
        DiskRAIDExtendData.Item(i) = MyCmd


        'for Item #2 in the collection of MyCommandItems
        MyCmd = InitializeMyCommandItem()
        i += 1
        tempglobalNextSyntaxPosition += 1
        MyCmd.Index = i
        MyCmd.DisplayName = "drive number(s)"
        MyCmd.Switch = "drives="
        ' Mirror of the size item's policy, naming size= in place of drives=.
        MyCmd.DependencyPolicies = "size=^14~0"
        MyCmd.InputControlType = InputControlTypeEnum.TextBox
        MyCmd.IsRequired = True
        MyCmd.AutoQuote = True
        MyCmd.ConcatenateTextValueToPrevText = True
        MyCmd.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCmd.SyntaxPosition = tempglobalNextSyntaxPosition
        ReDim Preserve DiskRAIDExtendData.Item(i)
        DiskRAIDExtendData.Item(i) = MyCmd


        'for Item #3 in the collection of MyCommandItems
        MyCmd = InitializeMyCommandItem()
        i += 1
        tempglobalNextSyntaxPosition += 1
        MyCmd.Index = i
        MyCmd.DisplayName = "ignore errors"
        ' Optional check box with a plain switch and no typed value, so neither AutoQuote nor
        ' concatenation is set.
        MyCmd.Switch = "noerr"
        MyCmd.InputControlType = InputControlTypeEnum.CheckBox
        MyCmd.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCmd.SyntaxPosition = tempglobalNextSyntaxPosition
        ReDim Preserve DiskRAIDExtendData.Item(i)
        DiskRAIDExtendData.Item(i) = MyCmd

        ' Three items, so Count is 3.
        DiskRAIDExtendData.Count = i + 1
        Return DiskRAIDExtendData
    End Function
End Module
Module DiskRAID_ImportTarget
    ''' <summary>
    ''' Leaf with one optional check box whose switch, set target, holds two words and has no
    ''' AutoQuote set.
    ''' </summary>
    Function InitializeDiskRAIDImportTargetData() As MyCommandItemCollection
        Dim DiskRAIDImportTargetData As MyCommandItemCollection = New MyCommandItemCollection
        DiskRAIDImportTargetData.ExtractDataOfSelectedItemOnly = False
        DiskRAIDImportTargetData.IsEndOfBranch = True 'this is true if there are no sub commands under this command
        DiskRAIDImportTargetData.CurrentlySelectedItemIndex = -1 'No selection currently
        Dim MyCmd As MyCommandItem = New MyCommandItem
        Dim i As Integer = -1
        globalNextSyntaxPosition_ += 1
        Dim tempglobalNextSyntaxPosition As Integer = globalNextSyntaxPosition_
        'for Item #1 in the collection of MyCommandItems
        MyCmd = InitializeMyCommandItem()
        i += 1
        tempglobalNextSyntaxPosition += 1
        MyCmd.Index = i
        MyCmd.DisplayName = "set target"
        MyCmd.Switch = "set target"
        MyCmd.InputControlType = InputControlTypeEnum.CheckBox
        MyCmd.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCmd.SyntaxPosition = tempglobalNextSyntaxPosition
        ReDim Preserve DiskRAIDImportTargetData.Item(i)
        DiskRAIDImportTargetData.Item(i) = MyCmd

        DiskRAIDImportTargetData.Count = i + 1
        Return DiskRAIDImportTargetData
    End Function
End Module
Module DiskRAID_LAUNCH
    ''' <summary>
    ''' Builds the launch options: an optional script-file text box with a file-open browse dialog,
    ''' and a Help item.
    ''' </summary>
    Function InitializeDiskRAIDLAUNCHData() As MyCommandItemCollection
        Dim DiskRAIDLAUNCHData As MyCommandItemCollection = New MyCommandItemCollection
        DiskRAIDLAUNCHData.ExtractDataOfSelectedItemOnly = False
        DiskRAIDLAUNCHData.IsEndOfBranch = True 'this is true if there are no sub commands under this command
        DiskRAIDLAUNCHData.CurrentlySelectedItemIndex = -1 'No selection currently
        Dim MyCmd As MyCommandItem = New MyCommandItem
        Dim i As Integer = -1
        globalNextSyntaxPosition_ += 1
        Dim tempglobalNextSyntaxPosition As Integer = globalNextSyntaxPosition_
        'for Item #1 in the collection of MyCommandItems
        MyCmd = InitializeMyCommandItem()
        i += 1
        tempglobalNextSyntaxPosition += 1
        MyCmd.Index = i
        MyCmd.DisplayName = "run script file"
        MyCmd.Switch = "-s"
        MyCmd.InputControlType = InputControlTypeEnum.TextBox
        ' The only item in this file with a browse dialog type; AutoQuote is set alongside it.
        MyCmd.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        MyCmd.AutoQuote = True
        MyCmd.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCmd.SyntaxPosition = tempglobalNextSyntaxPosition
        ReDim Preserve DiskRAIDLAUNCHData.Item(i)
        DiskRAIDLAUNCHData.Item(i) = MyCmd
        ' Unlike the other builders, the Help item starts from New MyCommandItem instead of
        ' InitializeMyCommandItem, so it holds the type's own defaults plus the fields set below,
        ' and it sets no InputControlType.
        MyCmd = New MyCommandItem
        'for Item #2 in the collection of MyCommandItems
        i += 1
        tempglobalNextSyntaxPosition += 1
        MyCmd.Index = i
        MyCmd.DisplayName = "Help"
        MyCmd.Switch = "/?"
        ' ExecuteOnDBLClick and IsHelpItem appear only on this item in this file, and it takes the
        ' help background color instead of the group 1 color.
        MyCmd.ExecuteOnDBLClick = True
        MyCmd.PermanentBgColor = globalHelpItemBackgroundColoR_
        MyCmd.IsHelpItem = True
        MyCmd.SyntaxPosition = tempglobalNextSyntaxPosition
        ReDim Preserve DiskRAIDLAUNCHData.Item(i)
        DiskRAIDLAUNCHData.Item(i) = MyCmd

        DiskRAIDLAUNCHData.Count = i + 1
        Return DiskRAIDLAUNCHData
    End Function
End Module
Module DiskRAID_LBPolicy
    ''' <summary>
    ''' Leaf for the load-balance policy: a required type combo with seven keywords and a required
    ''' paths text box, each with a dependency policy naming the other's switch.
    ''' </summary>
    Function InitializeDiskRAIDLBPolicyData() As MyCommandItemCollection
        Dim DiskRAIDLBPolicyData As MyCommandItemCollection = New MyCommandItemCollection
        DiskRAIDLBPolicyData.ExtractDataOfSelectedItemOnly = False
        DiskRAIDLBPolicyData.IsEndOfBranch = True 'this is true if there are no sub commands under this command
        DiskRAIDLBPolicyData.CurrentlySelectedItemIndex = -1 'No selection currently
        Dim MyCmd As MyCommandItem = New MyCommandItem
        Dim i As Integer = -1
        globalNextSyntaxPosition_ += 1
        Dim tempglobalNextSyntaxPosition As Integer = globalNextSyntaxPosition_
        'for Item #1 in the collection of MyCommandItems
        MyCmd = InitializeMyCommandItem()
        i += 1
        tempglobalNextSyntaxPosition += 1
        MyCmd.Index = i
        MyCmd.DisplayName = "type"
        MyCmd.Switch = "type="
        ' Names paths=, the next item's switch; the paths item's policy names type= in return.
        MyCmd.DependencyPolicies = "paths=^14~0"
        MyCmd.InputControlType = InputControlTypeEnum.ComboBox
        MyCmd.IsRequired = True
        ' Starts this combo's index sequence with the same call pattern as every other combo here;
        ' the seven policy keywords then take their indexes in the listed order.
        IncrementComboIndex(True, True)
        SetComboBoxData(MyCmd.ComboBoxItems, "Use one primary path with other paths being backup paths", "failover", IncrementComboIndex(False, False))
        SetComboBoxData(MyCmd.ComboBoxItems, "Use all paths in round-robin fashion, which tries each path sequentially", "roundrobin", IncrementComboIndex(False, False))
        SetComboBoxData(MyCmd.ComboBoxItems, "Use round-robin for all primary paths; if all primary paths fail, use backup paths", "subsetroundrobin", IncrementComboIndex(False, False))
        SetComboBoxData(MyCmd.ComboBoxItems, "Use the path with the least number of active requests", "dynlqd", IncrementComboIndex(False, False))
        SetComboBoxData(MyCmd.ComboBoxItems, "Use the path with the least weight (each path must be assigned a weight)", "weighted", IncrementComboIndex(False, False))
        SetComboBoxData(MyCmd.ComboBoxItems, "Use the path with the least blocks", "leastblocks", IncrementComboIndex(False, False))
        SetComboBoxData(MyCmd.ComboBoxItems, "Use a vendor-specific policy", "vendorspecific", IncrementComboIndex(False, False))
        ' The type combo is not AutoQuoted while the paths text box is, so only the typed paths
        ' value carries that flag.
        MyCmd.ConcatenateTextValueToPrevText = True
        MyCmd.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCmd.SyntaxPosition = tempglobalNextSyntaxPosition
        ReDim Preserve DiskRAIDLBPolicyData.Item(i)
        DiskRAIDLBPolicyData.Item(i) = MyCmd

        'for Item #2 in the collection of MyCommandItems
        MyCmd = InitializeMyCommandItem()
        i += 1
        tempglobalNextSyntaxPosition += 1
        MyCmd.Index = i
        MyCmd.DisplayName = "path(s)"
        MyCmd.Switch = "paths="
        MyCmd.DependencyPolicies = "type=^14~0"
        MyCmd.InputControlType = InputControlTypeEnum.TextBox
        MyCmd.IsRequired = True
        MyCmd.AutoQuote = True
        MyCmd.ConcatenateTextValueToPrevText = True
        MyCmd.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCmd.SyntaxPosition = tempglobalNextSyntaxPosition
        ReDim Preserve DiskRAIDLBPolicyData.Item(i)
        DiskRAIDLBPolicyData.Item(i) = MyCmd

        ' Two items, so Count is 2.
        DiskRAIDLBPolicyData.Count = i + 1
        Return DiskRAIDLBPolicyData
    End Function
End Module
Module DiskRAID_List
    ''' <summary>
    ''' Leaf for list: one required object combo whose twelve plural keywords match, one for one,
    ''' the singular keywords of the detail builder's object combo.
    ''' </summary>
    Function InitializeDiskRAIDListData() As MyCommandItemCollection
        Dim DiskRAIDListData As MyCommandItemCollection = New MyCommandItemCollection
        DiskRAIDListData.ExtractDataOfSelectedItemOnly = False
        DiskRAIDListData.IsEndOfBranch = True 'this is true if there are no sub commands under this command
        DiskRAIDListData.CurrentlySelectedItemIndex = -1 'No selection currently
        Dim MyCmd As MyCommandItem = New MyCommandItem
        Dim i As Integer = -1
        globalNextSyntaxPosition_ += 1
        Dim tempglobalNextSyntaxPosition As Integer = globalNextSyntaxPosition_
        'for Item #1 in the collection of MyCommandItems
        MyCmd = InitializeMyCommandItem()
        i += 1
        tempglobalNextSyntaxPosition += 1
        MyCmd.Index = i
        MyCmd.DisplayName = "object"
        MyCmd.InputControlType = InputControlTypeEnum.ComboBox
        MyCmd.IsRequired = True
        ' Set on the switchless List object and Login flags items; the detail object combo, also
        ' switchless, does not set it.
        MyCmd.ForceTextValueColorToSwitchColor = True
        IncrementComboIndex(True, True)
        SetComboBoxData(MyCmd.ComboBoxItems, "all HBA ports known to VDS", "hbaports", IncrementComboIndex(False, False))
        SetComboBoxData(MyCmd.ComboBoxItems, "all iSCSI initiator adapters known to VDS", "iadapters", IncrementComboIndex(False, False))
        SetComboBoxData(MyCmd.ComboBoxItems, "all iSCSI initiator portals in the currently selected initiator adapter", "iportals", IncrementComboIndex(False, False))
        SetComboBoxData(MyCmd.ComboBoxItems, "each provider known to VDS", "providers", IncrementComboIndex(False, False))
        SetComboBoxData(MyCmd.ComboBoxItems, " each subsystem in the system", "subsystems", IncrementComboIndex(False, False))
        SetComboBoxData(MyCmd.ComboBoxItems, " each controller in the currently selected subsystem", "controllers", IncrementComboIndex(False, False))
        SetComboBoxData(MyCmd.ComboBoxItems, " each controller port in the currently selected controller", "ports", IncrementComboIndex(False, False))
        SetComboBoxData(MyCmd.ComboBoxItems, " each drive in the currently selected subsystem", "drives", IncrementComboIndex(False, False))
        SetComboBoxData(MyCmd.ComboBoxItems, " each LUN in the currently selected subsystem", "luns", IncrementComboIndex(False, False))
        SetComboBoxData(MyCmd.ComboBoxItems, "all iSCSI target portals in the currently selected subsystem", "tportals", IncrementComboIndex(False, False))
        SetComboBoxData(MyCmd.ComboBoxItems, "all iSCSI targets in the currently selected subsystem", "targets", IncrementComboIndex(False, False))
        SetComboBoxData(MyCmd.ComboBoxItems, "all iSCSI target portal groups in the currently selected target", "tpgroups", IncrementComboIndex(False, False))
        MyCmd.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCmd.SyntaxPosition = tempglobalNextSyntaxPosition
        ReDim Preserve DiskRAIDListData.Item(i)
        DiskRAIDListData.Item(i) = MyCmd

        ' One item, so Count is 1.
        DiskRAIDListData.Count = i + 1
        Return DiskRAIDListData
    End Function
End Module
Module DiskRAID_Login
    ''' <summary>
    ''' Leaf for login with six items. Only the initiator adapter is required; the type, CHAP and
    ''' flags combos and the two portal text boxes are optional.
    ''' </summary>
    Function InitializeDiskRAIDLoginData() As MyCommandItemCollection
        Dim DiskRAIDLoginData As MyCommandItemCollection = New MyCommandItemCollection
        DiskRAIDLoginData.ExtractDataOfSelectedItemOnly = False
        DiskRAIDLoginData.IsEndOfBranch = True 'this is true if there are no sub commands under this command
        DiskRAIDLoginData.CurrentlySelectedItemIndex = -1 'No selection currently
        Dim MyCmd As MyCommandItem = New MyCommandItem
        Dim i As Integer = -1
        globalNextSyntaxPosition_ += 1
        Dim tempglobalNextSyntaxPosition As Integer = globalNextSyntaxPosition_
        'for Item #1 in the collection of MyCommandItems
        MyCmd = InitializeMyCommandItem()
        i += 1
        tempglobalNextSyntaxPosition += 1
        MyCmd.Index = i
        MyCmd.DisplayName = "initiator adapter"
        ' The switch ends in '=' and takes the typed adapter value, with AutoQuote and
        ' concatenation both set.
        MyCmd.Switch = "iadapter="
        MyCmd.InputControlType = InputControlTypeEnum.TextBox
        MyCmd.IsRequired = True
        MyCmd.AutoQuote = True
        MyCmd.ConcatenateTextValueToPrevText = True
        MyCmd.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCmd.SyntaxPosition = tempglobalNextSyntaxPosition
        ReDim Preserve DiskRAIDLoginData.Item(i)
        DiskRAIDLoginData.Item(i) = MyCmd

        'for Item #2 in the collection of MyCommandItems
        MyCmd = InitializeMyCommandItem()
        i += 1
        tempglobalNextSyntaxPosition += 1
        MyCmd.Index = i
        MyCmd.DisplayName = "login type"
        MyCmd.Switch = "type="
        MyCmd.InputControlType = InputControlTypeEnum.ComboBox
        MyCmd.AutoQuote = True
        ' Combo index setup for the two login types, repeated before each of the three combos in
        ' this builder.
        IncrementComboIndex(True, True)
        SetComboBoxData(MyCmd.ComboBoxItems, "Login manually", "manual", IncrementComboIndex(False, False))
        SetComboBoxData(MyCmd.ComboBoxItems, " Automatically use the same login when the computer is restarted", "persistent", IncrementComboIndex(False, False))
        MyCmd.ConcatenateTextValueToPrevText = True
        MyCmd.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCmd.SyntaxPosition = tempglobalNextSyntaxPosition
        ReDim Preserve DiskRAIDLoginData.Item(i)
        DiskRAIDLoginData.Item(i) = MyCmd

        'for Item #3 in the collection of MyCommandItems
        MyCmd = InitializeMyCommandItem()
        i += 1
        tempglobalNextSyntaxPosition += 1
        MyCmd.Index = i
        MyCmd.DisplayName = "CHAP"
        MyCmd.Switch = "chap="
        MyCmd.InputControlType = InputControlTypeEnum.ComboBox
        MyCmd.AutoQuote = True
        ' Three CHAP choices; the keywords match their descriptions except oneway, whose
        ' description has a space.
        IncrementComboIndex(True, True)
        SetComboBoxData(MyCmd.ComboBoxItems, "none", "none", IncrementComboIndex(False, False))
        SetComboBoxData(MyCmd.ComboBoxItems, "one way", "oneway", IncrementComboIndex(False, False))
        SetComboBoxData(MyCmd.ComboBoxItems, "mutual", "mutual", IncrementComboIndex(False, False))
        MyCmd.ConcatenateTextValueToPrevText = True
        MyCmd.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCmd.SyntaxPosition = tempglobalNextSyntaxPosition
        ReDim Preserve DiskRAIDLoginData.Item(i)
        DiskRAIDLoginData.Item(i) = MyCmd

        'for Item #4 in the collection of MyCommandItems
        MyCmd = InitializeMyCommandItem()
        i += 1
        tempglobalNextSyntaxPosition += 1
        MyCmd.Index = i
        MyCmd.DisplayName = "initiator portal"
        MyCmd.Switch = "iportal="
        MyCmd.InputControlType = InputControlTypeEnum.TextBox
        ' Optional like the target portal below; both follow the same '=' switch pattern as the
        ' adapter item.
        MyCmd.AutoQuote = True
        MyCmd.ConcatenateTextValueToPrevText = True
        MyCmd.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCmd.SyntaxPosition = tempglobalNextSyntaxPosition
        ReDim Preserve DiskRAIDLoginData.Item(i)
        DiskRAIDLoginData.Item(i) = MyCmd

        'for Item #5 in the collection of MyCommandItems
        MyCmd = InitializeMyCommandItem()
        i += 1
        tempglobalNextSyntaxPosition += 1
        MyCmd.Index = i
        MyCmd.DisplayName = "target portal"
        MyCmd.Switch = "tportal="
        MyCmd.InputControlType = InputControlTypeEnum.TextBox
        MyCmd.AutoQuote = True
        MyCmd.ConcatenateTextValueToPrevText = True
        MyCmd.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCmd.SyntaxPosition = tempglobalNextSyntaxPosition
        ReDim Preserve DiskRAIDLoginData.Item(i)
        DiskRAIDLoginData.Item(i) = MyCmd


        'for Item #6 in the collection of MyCommandItems
        MyCmd = InitializeMyCommandItem()
        i += 1
        tempglobalNextSyntaxPosition += 1
        MyCmd.Index = i
        MyCmd.DisplayName = "flag(s)"
        ' No Switch is set, so unlike the items above there is no '=' switch for a value to
        ' follow, and ConcatenateTextValueToPrevText is left unset.
        MyCmd.InputControlType = InputControlTypeEnum.ComboBox
        MyCmd.AutoQuote = True
        MyCmd.ForceTextValueColorToSwitchColor = True
        ' Four flag keywords, indexed in listed order like the other combos.
        IncrementComboIndex(True, True)
        SetComboBoxData(MyCmd.ComboBoxItems, " Require IPsec", "ips", IncrementComboIndex(False, False))
        SetComboBoxData(MyCmd.ComboBoxItems, " Enable multipath ", "emp", IncrementComboIndex(False, False))
        SetComboBoxData(MyCmd.ComboBoxItems, "  Enable header digest", "ehd", IncrementComboIndex(False, False))
        SetComboBoxData(MyCmd.ComboBoxItems, "  Enable data digest", "edd", IncrementComboIndex(False, False))
        MyCmd.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCmd.SyntaxPosition = tempglobalNextSyntaxPosition
        ReDim Preserve DiskRAIDLoginData.Item(i)
        DiskRAIDLoginData.Item(i) = MyCmd

        ' Six items, so i ends at 5 and Count is 6.
        DiskRAIDLoginData.Count = i + 1
        Return DiskRAIDLoginData
    End Function
End Module
