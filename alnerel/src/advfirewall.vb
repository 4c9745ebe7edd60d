'advfirewall
Module Advfirewall_Set_AllProfiles_FirewallState
    ''' <summary>
    ''' Builds the leaf collection for the state choice. It holds one required item whose combo list
    ''' offers three options, on, off and notconfigured, and it is returned with Count 1.
    ''' </summary>
    Public Function InitializeAdvfirewallSetAllProfilesFirewallStateData() As MyCommandItemCollection
        Dim RetVal_ As MyCommandItemCollection = Nothing
        ' Leaf collections like this one set ExtractDataOfSelectedItemOnly False and IsEndOfBranch
        ' True. The menu collections further down set ExtractDataOfSelectedItemOnly True and leave
        ' IsEndOfBranch unset, so keep that pairing when adding a new level.
        RetVal_.ExtractDataOfSelectedItemOnly = False
        RetVal_.IsEndOfBranch = True
        ' -1 lies below the first item index 0, so no item starts out as the current selection.
        RetVal_.CurrentlySelectedItemIndex = -1
        ' Starts at -1 and is incremented before each item, so the first item gets index 0. That
        ' one value then serves as the array slot, the Index field and, plus one, the Count.
        Dim ItemIndexCounter_ As Integer = -1
        Dim MyT_ As New MyCommandItem
        ' Leaf items take SyntaxPosition from this counter after it is incremented. The first item
        ' here therefore sits at 6, one past the 5 used by the menu entries in
        ' Advfirewall_Set_AllProfiles that lead to this collection.
        Dim ItemSyntaxPositionCounter_ As Integer = 5
        ' Replacing MyT_ with a fresh InitializeMyCommandItem result is what gives each item its
        ' starting field values.
        MyT_ = InitializeMyCommandItem()
        ItemIndexCounter_ += 1
        ItemSyntaxPositionCounter_ += 1
        '---
        MyT_.Index = ItemIndexCounter_
        MyT_.DisplayName = "State"
        MyT_.InputControlType = InputControlTypeEnum.TextAndComboBox
        MyT_.IsRequired = True
        ' Visual Basic array bounds are upper bounds, so (2) creates three slots. This bound,
        ' Count = 3 and the three DisplayName/Switch pairs below must all change together.
        MyT_.ComboBoxItems.Item = New MyComboBoxItemStruct(2) {}
        MyT_.ComboBoxItems.Count = 3
        ' Called with (True, True) before the first entry of every combo list in this file. The
        ' later IncrementComboIndex reads then supply the slot for each DisplayName and Switch.
        IncrementComboIndex(True, True)
        '
        MyT_.ComboBoxItems.Item(IncrementComboIndex).DisplayName = "On"
        MyT_.ComboBoxItems.Item(IncrementComboIndex).Switch = "on"
        '
        MyT_.ComboBoxItems.Item(IncrementComboIndex).DisplayName = "Off"
        MyT_.ComboBoxItems.Item(IncrementComboIndex).Switch = "off"
        '
        MyT_.ComboBoxItems.Item(IncrementComboIndex).DisplayName = "Not configured"
        MyT_.ComboBoxItems.Item(IncrementComboIndex).Switch = "notconfigured"
        '
        MyT_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyT_.SyntaxPosition = ItemSyntaxPositionCounter_
        '---------------------------------------------------------------------
        ReDim Preserve RetVal_.Item(ItemIndexCounter_)
        '
        RetVal_.Item(ItemIndexCounter_) = MyT_
        ' With one item stored, ItemIndexCounter_ is 0 and Count becomes 1.
        RetVal_.Count = ItemIndexCounter_ + 1
        Return RetVal_
    End Function
End Module

Module Advfirewall_Set_AllProfiles_FirewallSettings
    ''' <summary>
    ''' Builds a two-item leaf collection at syntax positions 6 and 7. The first is a required
    ''' Parameter choice among five setting tokens, and the second a required Setting choice of
    ''' disable, enable or notconfigured.
    ''' </summary>
    Public Function InitializeAdvfirewallSetAllProfilesFirewallSettingsData() As MyCommandItemCollection
        Dim RetVal_ As MyCommandItemCollection = Nothing
        RetVal_.ExtractDataOfSelectedItemOnly = False
        RetVal_.IsEndOfBranch = True
        RetVal_.CurrentlySelectedItemIndex = -1
        Dim ItemIndexCounter_ As Integer = -1
        Dim MyT_ As New MyCommandItem
        Dim ItemSyntaxPositionCounter_ As Integer = 5
        MyT_ = InitializeMyCommandItem()
        ItemIndexCounter_ += 1
        ItemSyntaxPositionCounter_ += 1
        '---
        MyT_.Index = ItemIndexCounter_
        MyT_.DisplayName = "Parameter"
        MyT_.InputControlType = InputControlTypeEnum.TextAndComboBox
        MyT_.IsRequired = True
        ' Upper bound 4 gives five slots, matching Count = 5 and the five options from
        ' remotemanagement through unicastresponsetomulticast.
        MyT_.ComboBoxItems.Item = New MyComboBoxItemStruct(4) {}
        MyT_.ComboBoxItems.Count = 5
        IncrementComboIndex(True, True)
        '
        MyT_.ComboBoxItems.Item(IncrementComboIndex).DisplayName = "Allow remote management of Windows Firewall."
        MyT_.ComboBoxItems.Item(IncrementComboIndex).Switch = "remotemanagement"
        '
        MyT_.ComboBoxItems.Item(IncrementComboIndex).DisplayName = "Merge local connection security rules with Group Policy rules."
        MyT_.ComboBoxItems.Item(IncrementComboIndex).Switch = "localconsecrules"
        '
        MyT_.ComboBoxItems.Item(IncrementComboIndex).DisplayName = "Merge local firewall rules with Group Policy rules."
        MyT_.ComboBoxItems.Item(IncrementComboIndex).Switch = "localfirewallrules"
        '
        MyT_.ComboBoxItems.Item(IncrementComboIndex).DisplayName = "Notify user when a program listens for inbound connections."
        MyT_.ComboBoxItems.Item(IncrementComboIndex).Switch = "inboundusernotification"
        '
        MyT_.ComboBoxItems.Item(IncrementComboIndex).DisplayName = "Control stateful unicast response to multicast."
        MyT_.ComboBoxItems.Item(IncrementComboIndex).Switch = "unicastresponsetomulticast"
        '
        MyT_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' The counter went from 5 to 6 for this first item.
        MyT_.SyntaxPosition = ItemSyntaxPositionCounter_
        '---------------------------------------------------------------------
        ReDim Preserve RetVal_.Item(ItemIndexCounter_)
        '
        RetVal_.Item(ItemIndexCounter_) = MyT_
        '---
        MyT_ = InitializeMyCommandItem()
        ' Index becomes 1 and, on the next line, the syntax position becomes 7, placing Setting
        ' after Parameter.
        ItemIndexCounter_ += 1
        ItemSyntaxPositionCounter_ += 1
        '---
        MyT_.Index = ItemIndexCounter_
        MyT_.DisplayName = "Setting"
        MyT_.InputControlType = InputControlTypeEnum.TextAndComboBox
        MyT_.IsRequired = True
        ' Three slots for disable, enable and notconfigured; Count = 3 on the next line must
        ' agree.
        MyT_.ComboBoxItems.Item = New MyComboBoxItemStruct(2) {}
        MyT_.ComboBoxItems.Count = 3
        IncrementComboIndex(True, True)
        '
        MyT_.ComboBoxItems.Item(IncrementComboIndex).DisplayName = "Disable"
        MyT_.ComboBoxItems.Item(IncrementComboIndex).Switch = "disable"
        '
        MyT_.ComboBoxItems.Item(IncrementComboIndex).DisplayName = "Enable"
        MyT_.ComboBoxItems.Item(IncrementComboIndex).Switch = "enable"
        '
        MyT_.ComboBoxItems.Item(IncrementComboIndex).DisplayName = "Not configured"
        MyT_.ComboBoxItems.Item(IncrementComboIndex).Switch = "notconfigured"
        '
        MyT_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyT_.SyntaxPosition = ItemSyntaxPositionCounter_
        '---------------------------------------------------------------------
        ReDim Preserve RetVal_.Item(ItemIndexCounter_)
        '
        RetVal_.Item(ItemIndexCounter_) = MyT_
        ' Two items are stored, so ItemIndexCounter_ is 1 and Count is 2.
        RetVal_.Count = ItemIndexCounter_ + 1
        Return RetVal_
    End Function
End Module

Module Advfirewall_Set_AllProfiles_FirewallPolicy
    ''' <summary>
    ''' Builds the leaf collection for the policy choice as two required items: inbound behavior at
    ''' syntax position 6 and outbound behavior at 7. The second item carries extra flags that the
    ''' first lacks.
    ''' </summary>
    Public Function InitializeAdvfirewallSetAllProfilesFirewallPolicyData() As MyCommandItemCollection
        Dim RetVal_ As MyCommandItemCollection = Nothing
        RetVal_.ExtractDataOfSelectedItemOnly = False
        RetVal_.IsEndOfBranch = True
        RetVal_.CurrentlySelectedItemIndex = -1
        Dim ItemIndexCounter_ As Integer = -1
        Dim MyT_ As New MyCommandItem
        Dim ItemSyntaxPositionCounter_ As Integer = 5
        MyT_ = InitializeMyCommandItem()
        ItemIndexCounter_ += 1
        ItemSyntaxPositionCounter_ += 1
        '---
        MyT_.Index = ItemIndexCounter_
        MyT_.DisplayName = "Inbound Behavior"
        MyT_.InputControlType = InputControlTypeEnum.TextAndComboBox
        MyT_.IsRequired = True
        ' Four slots for blockinbound, blockinboundalways, allowinbound and notconfigured; Count =
        ' 4 must match.
        MyT_.ComboBoxItems.Item = New MyComboBoxItemStruct(3) {}
        MyT_.ComboBoxItems.Count = 4
        IncrementComboIndex(True, True)
        '
        MyT_.ComboBoxItems.Item(IncrementComboIndex).DisplayName = "Block inbound connections that do not match an inbound rule."
        MyT_.ComboBoxItems.Item(IncrementComboIndex).Switch = "blockinbound"
        '
        MyT_.ComboBoxItems.Item(IncrementComboIndex).DisplayName = "Block all inbound connections even if they match a rule."
        MyT_.ComboBoxItems.Item(IncrementComboIndex).Switch = "blockinboundalways"
        '
        MyT_.ComboBoxItems.Item(IncrementComboIndex).DisplayName = "Allow inbound connections that do not match a rule."
        MyT_.ComboBoxItems.Item(IncrementComboIndex).Switch = "allowinbound"
        '
        MyT_.ComboBoxItems.Item(IncrementComboIndex).DisplayName = "Return the value to its unconfigured state."
        MyT_.ComboBoxItems.Item(IncrementComboIndex).Switch = "notconfigured"
        '
        MyT_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyT_.SyntaxPosition = ItemSyntaxPositionCounter_
        '---------------------------------------------------------------------
        ReDim Preserve RetVal_.Item(ItemIndexCounter_)
        '
        RetVal_.Item(ItemIndexCounter_) = MyT_
        '---
        MyT_ = InitializeMyCommandItem()
        ' Index 1, and syntax position 7 on the next line.
        ItemIndexCounter_ += 1
        ItemSyntaxPositionCounter_ += 1
        '---
        MyT_.Index = ItemIndexCounter_
        MyT_.DisplayName = "Outbound Behavior"        '---
        ' Unlike the inbound item, this one carries a comma as its own Switch. Below, it also sets
        ' both ConcatenateTextValueToPrevText and ConcatenateSwitchToPrevText to True.
        MyT_.Switch = ","
        MyT_.InputControlType = InputControlTypeEnum.TextAndComboBox
        MyT_.IsRequired = True
        ' Three slots for blockoutbound, allowoutbound and notconfigured.
        MyT_.ComboBoxItems.Item = New MyComboBoxItemStruct(2) {}
        MyT_.ComboBoxItems.Count = 3
        IncrementComboIndex(True, True)
        '
        MyT_.ComboBoxItems.Item(IncrementComboIndex).DisplayName = "Block outbound connections not matching an outbound rule."
        MyT_.ComboBoxItems.Item(IncrementComboIndex).Switch = "blockoutbound"
        '
        MyT_.ComboBoxItems.Item(IncrementComboIndex).DisplayName = "Allow outbound connections that do not match a rule."
        MyT_.ComboBoxItems.Item(IncrementComboIndex).Switch = "allowoutbound"
        '
        MyT_.ComboBoxItems.Item(IncrementComboIndex).DisplayName = "Return the value to its unconfigured state."
        MyT_.ComboBoxItems.Item(IncrementComboIndex).Switch = "notconfigured"
        '
        MyT_.ConcatenateTextValueToPrevText = True
        MyT_.ConcatenateSwitchToPrevText = True
        MyT_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyT_.SyntaxPosition = ItemSyntaxPositionCounter_
        '---------------------------------------------------------------------
        ReDim Preserve RetVal_.Item(ItemIndexCounter_)
        '
        RetVal_.Item(ItemIndexCounter_) = MyT_
        '-----------------
        RetVal_.Count = ItemIndexCounter_ + 1
        ' Count, set just above, is 2 because ItemIndexCounter_ ended at 1.
        Return RetVal_
    End Function
End Module

Module Advfirewall_Set_AllProfiles_Logging
    ''' <summary>
    ''' Builds the logging leaf collection of four items, each with its own Switch and
    ''' ExclusiveToAll set. The two connection-logging items offer enable, disable or notconfigured,
    ''' while the file name and maximum size items list only notconfigured.
    ''' </summary>
    Public Function InitializeAdvfirewallSetAllProfilesLoggingData() As MyCommandItemCollection
        Dim RetVal_ As MyCommandItemCollection = Nothing
        RetVal_.ExtractDataOfSelectedItemOnly = False
        RetVal_.IsEndOfBranch = True
        RetVal_.CurrentlySelectedItemIndex = -1
        Dim ItemIndexCounter_ As Integer = -1
        Dim MyT_ As New MyCommandItem
        Dim ItemSyntaxPositionCounter_ As Integer = 5
        MyT_ = InitializeMyCommandItem()
        ItemIndexCounter_ += 1
        ItemSyntaxPositionCounter_ += 1
        '---
        MyT_.Index = ItemIndexCounter_
        MyT_.DisplayName = "Log Allowed Connections"
        ' Unlike the state, settings and policy items, the logging items set their own Switch, set
        ' ExclusiveToAll and leave IsRequired unset.
        MyT_.Switch = "allowedconnections"
        MyT_.ExclusiveToAll = True
        MyT_.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' Three slots for enable, disable and notconfigured, in that order. The settings list
        ' above orders them disable, enable, so index positions differ between the two.
        MyT_.ComboBoxItems.Item = New MyComboBoxItemStruct(2) {}
        MyT_.ComboBoxItems.Count = 3
        IncrementComboIndex(True, True)
        '
        MyT_.ComboBoxItems.Item(IncrementComboIndex).DisplayName = "Enable"
        MyT_.ComboBoxItems.Item(IncrementComboIndex).Switch = "enable"
        '
        MyT_.ComboBoxItems.Item(IncrementComboIndex).DisplayName = "Disable"
        MyT_.ComboBoxItems.Item(IncrementComboIndex).Switch = "disable"
        '
        MyT_.ComboBoxItems.Item(IncrementComboIndex).DisplayName = "Not configured"
        MyT_.ComboBoxItems.Item(IncrementComboIndex).Switch = "notconfigured"
        '############################################
        MyT_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyT_.SyntaxPosition = ItemSyntaxPositionCounter_
        '---------------------------------------------------------------------
        ReDim Preserve RetVal_.Item(ItemIndexCounter_)
        '
        RetVal_.Item(ItemIndexCounter_) = MyT_
        '---
        MyT_ = InitializeMyCommandItem()
        ItemIndexCounter_ += 1
        ItemSyntaxPositionCounter_ += 1
        '---
        MyT_.Index = ItemIndexCounter_
        MyT_.DisplayName = "Log Dropped Connections"
        ' Same shape as the allowed-connections item, at index 1 and syntax position 7.
        MyT_.Switch = "droppedconnections"
        MyT_.ExclusiveToAll = True
        MyT_.InputControlType = InputControlTypeEnum.TextAndComboBox
        MyT_.ComboBoxItems.Item = New MyComboBoxItemStruct(2) {}
        MyT_.ComboBoxItems.Count = 3
        IncrementComboIndex(True, True)
        '
        MyT_.ComboBoxItems.Item(IncrementComboIndex).DisplayName = "Enable"
        MyT_.ComboBoxItems.Item(IncrementComboIndex).Switch = "enable"
        '
        MyT_.ComboBoxItems.Item(IncrementComboIndex).DisplayName = "Disable"
        MyT_.ComboBoxItems.Item(IncrementComboIndex).Switch = "disable"
        '
        MyT_.ComboBoxItems.Item(IncrementComboIndex).DisplayName = "Not configured"
        MyT_.ComboBoxItems.Item(IncrementComboIndex).Switch = "notconfigured"
        '############################################
        MyT_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyT_.SyntaxPosition = ItemSyntaxPositionCounter_
        '---------------------------------------------------------------------
        ReDim Preserve RetVal_.Item(ItemIndexCounter_)
        '
        RetVal_.Item(ItemIndexCounter_) = MyT_
        '---
        MyT_ = InitializeMyCommandItem()
        ItemIndexCounter_ += 1
        ItemSyntaxPositionCounter_ += 1
        '---
        MyT_.Index = ItemIndexCounter_
        MyT_.DisplayName = "Firewall Log File name"
        MyT_.Switch = "filename"
        MyT_.ExclusiveToAll = True
        MyT_.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' The only logging item with BrowseDialogType set, here FileSave.
        MyT_.BrowseDialogType = BrowseDialogTypeStruct.FileSave
        ' Upper bound 0 gives a single slot, matching Count = 1 and the one notconfigured entry.
        MyT_.ComboBoxItems.Item = New MyComboBoxItemStruct(0) {}
        MyT_.ComboBoxItems.Count = 1
        IncrementComboIndex(True, True)
        '
        MyT_.ComboBoxItems.Item(IncrementComboIndex).DisplayName = "Not configured"
        MyT_.ComboBoxItems.Item(IncrementComboIndex).Switch = "notconfigured"
        '############################################
        MyT_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyT_.SyntaxPosition = ItemSyntaxPositionCounter_
        '---------------------------------------------------------------------
        ReDim Preserve RetVal_.Item(ItemIndexCounter_)
        '
        RetVal_.Item(ItemIndexCounter_) = MyT_
        '---
        MyT_ = InitializeMyCommandItem()
        ItemIndexCounter_ += 1
        ItemSyntaxPositionCounter_ += 1
        '---
        MyT_.Index = ItemIndexCounter_
        MyT_.DisplayName = "Maximum Log File Size (kilobytes)"
        MyT_.Switch = "maxfilesize"
        MyT_.ExclusiveToAll = True
        MyT_.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' Same single-slot list as the file name item, but with no browse dialog set.
        MyT_.ComboBoxItems.Item = New MyComboBoxItemStruct(0) {}
        MyT_.ComboBoxItems.Count = 1
        IncrementComboIndex(True, True)
        '
        MyT_.ComboBoxItems.Item(IncrementComboIndex).DisplayName = "Not configured"
        MyT_.ComboBoxItems.Item(IncrementComboIndex).Switch = "notconfigured"
        '############################################
        MyT_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyT_.SyntaxPosition = ItemSyntaxPositionCounter_
        '---------------------------------------------------------------------
        ReDim Preserve RetVal_.Item(ItemIndexCounter_)
        '
        RetVal_.Item(ItemIndexCounter_) = MyT_
        ' Four items are stored, ItemIndexCounter_ is 3, so Count is 4.
        RetVal_.Count = ItemIndexCounter_ + 1
        Return RetVal_
    End Function
End Module

Module Advfirewall_Set_AllProfiles
    ''' <summary>
    ''' Builds the menu level under the all-profiles set command with five entries. Four of them
    ''' hang a leaf collection off SubCommandsCollection by calling the builders above, and the help
    ''' entry has none.
    ''' </summary>
    Public Function InitializeAdvfirewallSetAllProfilesData() As MyCommandItemCollection
        Dim RetVal_ As MyCommandItemCollection = Nothing
        ' Menu collections set ExtractDataOfSelectedItemOnly True and do not set IsEndOfBranch, in
        ' contrast to the leaf collections they point to.
        RetVal_.ExtractDataOfSelectedItemOnly = True
        RetVal_.CurrentlySelectedItemIndex = -1
        Dim ItemIndexCounter_ As Integer = -1
        ' Never incremented in this function, so every entry here sits at syntax position 5 as one
        ' of several alternatives. Their leaf items continue from 6.
        Dim ItemSyntaxPositionCounter_ As Integer = 5
        '---
        ItemIndexCounter_ += 1
        ' Entries at this level are written field by field straight into the newly grown slot, not
        ' built through InitializeMyCommandItem as the leaf items are.
        ReDim Preserve RetVal_.Item(ItemIndexCounter_)
        '---
        RetVal_.Item(ItemIndexCounter_).DisplayName = "Firewall policy"
        RetVal_.Item(ItemIndexCounter_).SyntaxPosition = ItemSyntaxPositionCounter_
        RetVal_.Item(ItemIndexCounter_).Switch = "firewallpolicy"
        RetVal_.Item(ItemIndexCounter_).Index = ItemIndexCounter_
        ' The child collection is built at this moment, so one call to this function builds the
        ' whole subtree beneath it.
        RetVal_.Item(ItemIndexCounter_).SubCommandsCollection = _
            Advfirewall_Set_AllProfiles_FirewallPolicy.InitializeAdvfirewallSetAllProfilesFirewallPolicyData()
        '---
        ItemIndexCounter_ += 1
        ReDim Preserve RetVal_.Item(ItemIndexCounter_)
        '---
        RetVal_.Item(ItemIndexCounter_).DisplayName = "Firewall settings"
        RetVal_.Item(ItemIndexCounter_).SyntaxPosition = ItemSyntaxPositionCounter_
        RetVal_.Item(ItemIndexCounter_).Switch = "settings"
        RetVal_.Item(ItemIndexCounter_).Index = ItemIndexCounter_
        RetVal_.Item(ItemIndexCounter_).SubCommandsCollection = _
            Advfirewall_Set_AllProfiles_FirewallSettings.InitializeAdvfirewallSetAllProfilesFirewallSettingsData()
        '---
        ItemIndexCounter_ += 1
        ReDim Preserve RetVal_.Item(ItemIndexCounter_)
        '---
        RetVal_.Item(ItemIndexCounter_).DisplayName = "Firewall state"
        RetVal_.Item(ItemIndexCounter_).SyntaxPosition = ItemSyntaxPositionCounter_
        RetVal_.Item(ItemIndexCounter_).Switch = "state"
        RetVal_.Item(ItemIndexCounter_).Index = ItemIndexCounter_
        ' Child items of the state entry come from the single-item builder at the top of this
        ' file.
        RetVal_.Item(ItemIndexCounter_).SubCommandsCollection = _
            Advfirewall_Set_AllProfiles_FirewallState.InitializeAdvfirewallSetAllProfilesFirewallStateData()
        '----------------------------------------------------------------------
        ItemIndexCounter_ += 1
        ReDim Preserve RetVal_.Item(ItemIndexCounter_)
        '---
        RetVal_.Item(ItemIndexCounter_).DisplayName = "Help"
        RetVal_.Item(ItemIndexCounter_).SyntaxPosition = ItemSyntaxPositionCounter_
        RetVal_.Item(ItemIndexCounter_).Switch = "help"
        RetVal_.Item(ItemIndexCounter_).Index = ItemIndexCounter_
        ' Help has no SubCommandsCollection; ExecuteOnDBLClick is its only behavior flag at this
        ' level.
        RetVal_.Item(ItemIndexCounter_).ExecuteOnDBLClick = True
        '-----------------------------------------------------------------------
        ItemIndexCounter_ += 1
        ReDim Preserve RetVal_.Item(ItemIndexCounter_)
        '---
        RetVal_.Item(ItemIndexCounter_).DisplayName = "Logging"
        RetVal_.Item(ItemIndexCounter_).SyntaxPosition = ItemSyntaxPositionCounter_
        RetVal_.Item(ItemIndexCounter_).Switch = "logging"
        RetVal_.Item(ItemIndexCounter_).Index = ItemIndexCounter_
        RetVal_.Item(ItemIndexCounter_).SubCommandsCollection = _
            Advfirewall_Set_AllProfiles_Logging.InitializeAdvfirewallSetAllProfilesLoggingData()
        '-----------------------------------------------------------------------
        RetVal_.Count = ItemIndexCounter_ + 1
        ' Count, set just above, is 5 because indexes run 0 through 4.
        Return RetVal_
    End Function
End Module
'advfirewall monitor
Module Advfirewall_Monitor_Show
    ''' <summary>
    ''' Builds the menu under the monitor show command as seven entries at syntax position 5, each
    ''' marked ExecuteOnDBLClick and all but help given a Description. Five entries carry a child
    ''' collection from another builder, while current profile and help carry none.
    ''' </summary>
    Public Function InitializeAdvfirewallMonitorShowData() As MyCommandItemCollection
        Dim RetVal_ As MyCommandItemCollection = Nothing
        RetVal_.ExtractDataOfSelectedItemOnly = True
        RetVal_.CurrentlySelectedItemIndex = -1
        Dim ItemIndexCounter_ As Integer = -1
        ' Stays 5 for all entries, one more than the 4 used in Advfirewall_Monitor for the show
        ' entry that leads here.
        Dim ItemSyntaxPositionCounter_ As Integer = 5
        '---
        ItemIndexCounter_ += 1
        ReDim Preserve RetVal_.Item(ItemIndexCounter_)
        '---
        RetVal_.Item(ItemIndexCounter_).DisplayName = "Consec"
        RetVal_.Item(ItemIndexCounter_).Description = "Display current consec information"
        RetVal_.Item(ItemIndexCounter_).SyntaxPosition = ItemSyntaxPositionCounter_
        RetVal_.Item(ItemIndexCounter_).Switch = "consec"
        RetVal_.Item(ItemIndexCounter_).Index = ItemIndexCounter_
        ' At this level every entry is marked ExecuteOnDBLClick, including those with child
        ' collections. In the set menu, only help is.
        RetVal_.Item(ItemIndexCounter_).ExecuteOnDBLClick = True
        RetVal_.Item(ItemIndexCounter_).SubCommandsCollection = _
            Advfirewall_Monitor_Show_Consec.InitializeAdvfirewallMonitorShowConsecData()
        '---
        ItemIndexCounter_ += 1
        ReDim Preserve RetVal_.Item(ItemIndexCounter_)
        '---
        RetVal_.Item(ItemIndexCounter_).DisplayName = "Current Profile"
        RetVal_.Item(ItemIndexCounter_).Description = "Display the currently active profiles"
        RetVal_.Item(ItemIndexCounter_).SyntaxPosition = ItemSyntaxPositionCounter_
        RetVal_.Item(ItemIndexCounter_).Switch = "currentprofile"
        RetVal_.Item(ItemIndexCounter_).Index = ItemIndexCounter_
        ' Current Profile gets no child collection, so it ends at this level.
        RetVal_.Item(ItemIndexCounter_).ExecuteOnDBLClick = True
        '---
        ItemIndexCounter_ += 1
        ReDim Preserve RetVal_.Item(ItemIndexCounter_)
        '---
        RetVal_.Item(ItemIndexCounter_).DisplayName = "firewall"
        RetVal_.Item(ItemIndexCounter_).Description = "display current firewal state information"
        RetVal_.Item(ItemIndexCounter_).SyntaxPosition = ItemSyntaxPositionCounter_
        RetVal_.Item(ItemIndexCounter_).Switch = "firewall"
        RetVal_.Item(ItemIndexCounter_).Index = ItemIndexCounter_
        RetVal_.Item(ItemIndexCounter_).ExecuteOnDBLClick = True
        RetVal_.Item(ItemIndexCounter_).SubCommandsCollection = _
            Advfirewall_Monitor_Show_Firewall.InitializeAdvfirewallMonitorShowFirewallData()
        '---
        ItemIndexCounter_ += 1
        ReDim Preserve RetVal_.Item(ItemIndexCounter_)
        '---
        RetVal_.Item(ItemIndexCounter_).DisplayName = "main mode"
        RetVal_.Item(ItemIndexCounter_).Description = "Display current main mode state information"
        RetVal_.Item(ItemIndexCounter_).SyntaxPosition = ItemSyntaxPositionCounter_
        RetVal_.Item(ItemIndexCounter_).Switch = "mainmode"
        RetVal_.Item(ItemIndexCounter_).Index = ItemIndexCounter_
        RetVal_.Item(ItemIndexCounter_).ExecuteOnDBLClick = True
        RetVal_.Item(ItemIndexCounter_).SubCommandsCollection = _
            Advfirewall_Monitor_Show_Consec.InitializeAdvfirewallMonitorShowConsecData()
        '---
        ItemIndexCounter_ += 1
        ReDim Preserve RetVal_.Item(ItemIndexCounter_)
        '---
        RetVal_.Item(ItemIndexCounter_).DisplayName = "MMSA"
        RetVal_.Item(ItemIndexCounter_).Description = "Display main mode security associations"
        RetVal_.Item(ItemIndexCounter_).SyntaxPosition = ItemSyntaxPositionCounter_
        RetVal_.Item(ItemIndexCounter_).Switch = "mmsa"
        RetVal_.Item(ItemIndexCounter_).Index = ItemIndexCounter_
        RetVal_.Item(ItemIndexCounter_).ExecuteOnDBLClick = True
        RetVal_.Item(ItemIndexCounter_).SubCommandsCollection = _
            Advfirewall_Monitor_Show_MMSA.InitializeAdvfirewallMonitorShowMMSAData()
        '---
        ItemIndexCounter_ += 1
        ReDim Preserve RetVal_.Item(ItemIndexCounter_)
        '---
        RetVal_.Item(ItemIndexCounter_).DisplayName = "QMSA"
        RetVal_.Item(ItemIndexCounter_).Description = "Display quick mode security associations"
        RetVal_.Item(ItemIndexCounter_).SyntaxPosition = ItemSyntaxPositionCounter_
        RetVal_.Item(ItemIndexCounter_).Switch = ""
        RetVal_.Item(ItemIndexCounter_).Index = ItemIndexCounter_
        RetVal_.Item(ItemIndexCounter_).ExecuteOnDBLClick = True
        RetVal_.Item(ItemIndexCounter_).SubCommandsCollection = _
            Advfirewall_Monitor_Show_MMSA.InitializeAdvfirewallMonitorShowMMSAData()
        '---
        ItemIndexCounter_ += 1
        ReDim Preserve RetVal_.Item(ItemIndexCounter_)
        '---
        RetVal_.Item(ItemIndexCounter_).DisplayName = "Help"
        RetVal_.Item(ItemIndexCounter_).SyntaxPosition = ItemSyntaxPositionCounter_
        RetVal_.Item(ItemIndexCounter_).Switch = "help"
        RetVal_.Item(ItemIndexCounter_).Index = ItemIndexCounter_
        RetVal_.Item(ItemIndexCounter_).ExecuteOnDBLClick = True
        '----------------------
        RetVal_.Count = ItemIndexCounter_ + 1
        ' Seven entries give Count 7.
        Return RetVal_
    End Function
End Module

Module Advfirewall_Monitor
    ''' <summary>
    ''' Builds the top of the monitor branch as four entries at syntax position 4. Delete and show
    ''' lead into child collections, while dump and help are marked ExecuteOnDBLClick and have no
    ''' children.
    ''' </summary>
    Public Function InitializeAdvfirewallMonitorData() As MyCommandItemCollection
        Dim RetVal_ As MyCommandItemCollection = Nothing
        RetVal_.ExtractDataOfSelectedItemOnly = True
        RetVal_.CurrentlySelectedItemIndex = -1
        Dim ItemIndexCounter_ As Integer = -1
        ' Starts at 4 rather than 5, one level above the show menu whose entries sit at 5.
        Dim ItemSyntaxPositionCounter_ As Integer = 4
        '---
        ItemIndexCounter_ += 1
        ReDim Preserve RetVal_.Item(ItemIndexCounter_)
        '---
        RetVal_.Item(ItemIndexCounter_).DisplayName = "Delete SA"
        ' The only entry in this file that sets FullName besides DisplayName.
        RetVal_.Item(ItemIndexCounter_).FullName = "Delete Security Associations"
        RetVal_.Item(ItemIndexCounter_).SyntaxPosition = ItemSyntaxPositionCounter_
        RetVal_.Item(ItemIndexCounter_).Switch = "delete"
        RetVal_.Item(ItemIndexCounter_).Index = ItemIndexCounter_
        RetVal_.Item(ItemIndexCounter_).SubCommandsCollection = _
            Advfirewall_Monitor_Delete.InitializeAdvfirewallMonitorDeleteData()
        '---
        ItemIndexCounter_ += 1
        ReDim Preserve RetVal_.Item(ItemIndexCounter_)
        '---
        RetVal_.Item(ItemIndexCounter_).DisplayName = "Dump"
        RetVal_.Item(ItemIndexCounter_).SyntaxPosition = ItemSyntaxPositionCounter_
        RetVal_.Item(ItemIndexCounter_).Switch = "dump"
        RetVal_.Item(ItemIndexCounter_).Index = ItemIndexCounter_
        RetVal_.Item(ItemIndexCounter_).ExecuteOnDBLClick = True
        '---
        ItemIndexCounter_ += 1
        ReDim Preserve RetVal_.Item(ItemIndexCounter_)
        '---
        RetVal_.Item(ItemIndexCounter_).DisplayName = "Help"
        RetVal_.Item(ItemIndexCounter_).SyntaxPosition = ItemSyntaxPositionCounter_
        RetVal_.Item(ItemIndexCounter_).Switch = "help"
        RetVal_.Item(ItemIndexCounter_).Index = ItemIndexCounter_
        RetVal_.Item(ItemIndexCounter_).ExecuteOnDBLClick = True
        '---
        ItemIndexCounter_ += 1
        ReDim Preserve RetVal_.Item(ItemIndexCounter_)
        '---
        RetVal_.Item(ItemIndexCounter_).DisplayName = "Show"
        RetVal_.Item(ItemIndexCounter_).SyntaxPosition = ItemSyntaxPositionCounter_
        RetVal_.Item(ItemIndexCounter_).Switch = "show"
        RetVal_.Item(ItemIndexCounter_).Index = ItemIndexCounter_
        ' The show builder in turn builds its own children, so this call builds the whole show
        ' subtree.
        RetVal_.Item(ItemIndexCounter_).SubCommandsCollection = _
            Advfirewall_Monitor_Show.InitializeAdvfirewallMonitorShowData()
        '------------
        RetVal_.Count = ItemIndexCounter_ + 1
        ' Four entries give Count 4.
        Return RetVal_
    End Function
End Module
'reset
Module Advfirewall_Reset
    ''' <summary>
    ''' Builds the reset leaf collection at syntax positions 5 and 6. The first item, built from
    ''' InitializeMyCommandItem, takes a file path for export, and the second is a help item built
    ''' with New.
    ''' </summary>
    Public Function InitializeAdvfirewallResetData() As MyCommandItemCollection
        Dim RetVal_ As MyCommandItemCollection = Nothing
        RetVal_.ExtractDataOfSelectedItemOnly = False
        RetVal_.IsEndOfBranch = True
        RetVal_.CurrentlySelectedItemIndex = -1
        Dim ItemIndexCounter_ As Integer = -1
        Dim MyT_ As New MyCommandItem
        ' Starts at 4 and is incremented before each item, so the export item sits at 5 and help
        ' at 6.
        Dim ItemSyntaxPositionCounter_ As Integer = 4
        '---
        MyT_ = InitializeMyCommandItem()
        ItemIndexCounter_ += 1
        ItemSyntaxPositionCounter_ += 1
        '---
        MyT_.Index = ItemIndexCounter_
        MyT_.DisplayName = "Export Current Active Policy"
        ' The Switch text ends in an equals sign with no trailing space. AutoQuote and
        ' ConcatenateTextValueToPrevText are set below for this item.
        MyT_.Switch = "export filename="
        ' A plain TextBox with no combo list, so there is no ComboBoxItems array or
        ' IncrementComboIndex call for this item.
        MyT_.InputControlType = InputControlTypeEnum.TextBox
        MyT_.BrowseDialogType = BrowseDialogTypeStruct.FileSave
        MyT_.AutoQuote = True
        MyT_.ConcatenateTextValueToPrevText = True
        MyT_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyT_.SyntaxPosition = ItemSyntaxPositionCounter_
        '---------------------------------------------------------------------
        ReDim Preserve RetVal_.Item(ItemIndexCounter_)
        '
        RetVal_.Item(ItemIndexCounter_) = MyT_
        '------------------------------------------------------------------------
        Dim HT_ As New MyCommandItem
        ItemIndexCounter_ += 1
        ItemSyntaxPositionCounter_ += 1
        '---
        HT_.Index = ItemIndexCounter_
        HT_.DisplayName = "Help"
        ' This help item uses ? as its Switch and sets IsHelpItem and
        ' globalHelpItemBackgroundColoR_. The menu-level help entries use help and set none of
        ' these.
        HT_.Switch = "?"
        HT_.ExecuteOnDBLClick = True
        HT_.PermanentBgColor = globalHelpItemBackgroundColoR_
        HT_.IsHelpItem = True
        HT_.SyntaxPosition = ItemSyntaxPositionCounter_
        '---------------------------------------------------------------------
        ReDim Preserve RetVal_.Item(ItemIndexCounter_)
        '
        RetVal_.Item(ItemIndexCounter_) = HT_
        '--------------------
        RetVal_.Count = ItemIndexCounter_ + 1
        ' Two items give Count 2.
        Return RetVal_
    End Function
End Module
'advfirewall
