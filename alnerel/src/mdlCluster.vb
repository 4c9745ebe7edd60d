' Builds the switch tables that a cluster command line is put together from, one module per
' command variant. Each function returns a MyCommandItemCollection whose Item array lists the
' inputs in order, and each item carries a display name, switch text, control kind, group
' background colour and syntax position. Every builder follows the same pattern: an index i
' starting at -1 and a position j are bumped together for each item, the array is grown with ReDim
' Preserve, and Count is set to i + 1 at the end. Most builders put the shared ClusterName item
' first, taken from InitializeClusterClusterNameSharedSwitchData, without advancing j.
' InitializeClusterSetData is a branch whose two entries each hold a leaf collection built by two
' of the other functions.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Win32.Registry
Imports Microsoft.Win32.RegistryKey
Module Cluster_Create

    ''' <summary>
    ''' Builds nine items at indexes 0 to 8, so Count ends at 9. NodeName gets syntax position 4 and
    ''' IPAddress gets 11. The shared ClusterName item keeps whatever position its own initializer
    ''' gives it.
    ''' </summary>
    Function InitializeClusterCreateData() As MyCommandItemCollection

        ' With acts on the function's own return variable, so the fields set inside it are what
        ' the caller receives, and no explicit Return is needed.
        With InitializeClusterCreateData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 lies outside the valid index range 0 to Count - 1, so no entry starts out
            ' selected.
            .CurrentlySelectedItemIndex = -1

            Dim x As New MyCommandItem
            ' i is the array slot and j the syntax position. Both are incremented before use, so
            ' the first pushed item lands at index 0. j is left at 3 while ClusterName is added,
            ' so the first item built here gets 4.
            Dim i As Integer = -1 : Dim j As Integer = 3

            ' ReDim Preserve grows the array to i + 1 elements and keeps the earlier entries. It
            ' must run before .Item(i) is written, or that write falls outside the array.
            i += 1 : ReDim Preserve .Item(i)
            .Item(i) = InitializeClusterClusterNameSharedSwitchData()
            .Item(i).Index = i
            ' Makes ClusterName optional for this command, overriding whatever IsRequired value
            ' the shared initializer set.
            .Item(i).IsRequired = False
            .Item(i).DisplayName = "ClusterName"

            ' x is reset from InitializeMyCommandItem before each item, so settings such as
            ' ExclusiveList or IsPassword from the previous item do not carry over.
            x = InitializeMyCommandItem() : i += 1 : j += 1
            x.Index = i : x.DisplayName = "NodeName" : x.Switch = "/node:"
            x.InputControlType = InputControlTypeEnum.TextBox
            x.ConcatenateTextValueToPrevText = True
            x.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Every block grows the array exactly once and stores x only after all its fields are
            ' set. The final Count depends on that one-per-block growth.
            x.SyntaxPosition = j : ReDim Preserve .Item(i) : .Item(i) = x

            x = InitializeMyCommandItem() : i += 1 : j += 1
            ' Verbose and UnAttended each name /wizard in ExclusiveList, and Wizard names both of
            ' them. The exclusion is written on both sides, so changes to it must be made on both
            ' sides together.
            x.Index = i : x.DisplayName = "Verbose" : x.Switch = "/verbose" : x.ExclusiveList = "/wizard-"
            x.InputControlType = InputControlTypeEnum.CheckBox
            x.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            x.SyntaxPosition = j : ReDim Preserve .Item(i) : .Item(i) = x

            x = InitializeMyCommandItem() : i += 1 : j += 1
            x.Index = i : x.DisplayName = "UnAttended" : x.Switch = "/unattended" : x.ExclusiveList = "/wizard-"
            x.InputControlType = InputControlTypeEnum.CheckBox
            x.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            x.SyntaxPosition = j : ReDim Preserve .Item(i) : .Item(i) = x

            x = InitializeMyCommandItem() : i += 1 : j += 1
            x.Index = i : x.DisplayName = "Wizard" : x.Switch = "/wizard" : x.ExclusiveList = "/verbose-/unattended-"
            x.InputControlType = InputControlTypeEnum.CheckBox
            x.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            x.SyntaxPosition = j : ReDim Preserve .Item(i) : .Item(i) = x

            x = InitializeMyCommandItem() : i += 1 : j += 1
            x.Index = i : x.DisplayName = "Minimum" : x.Switch = "/minimum"
            x.InputControlType = InputControlTypeEnum.CheckBox
            x.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            x.SyntaxPosition = j : ReDim Preserve .Item(i) : .Item(i) = x

            x = InitializeMyCommandItem() : i += 1 : j += 1
            x.Index = i : x.DisplayName = "Domain\User | User@Domain" : x.Switch = "/user:"
            x.InputControlType = InputControlTypeEnum.TextBox
            x.ConcatenateTextValueToPrevText = True
            x.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            x.SyntaxPosition = j : ReDim Preserve .Item(i) : .Item(i) = x

            x = InitializeMyCommandItem() : i += 1 : j += 1
            ' Password carries a DependencyPolicies string that names the user switch, which ties
            ' it to the item before it. IsPassword flags this text box as a password field.
            x.Index = i : x.DisplayName = "Password" : x.Switch = "/password:" : x.DependencyPolicies = "/User:^14~24"
            x.InputControlType = InputControlTypeEnum.TextBox
            x.IsPassword = True
            x.ConcatenateTextValueToPrevText = True
            x.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            x.SyntaxPosition = j : ReDim Preserve .Item(i) : .Item(i) = x

            x = InitializeMyCommandItem() : i += 1 : j += 1
            x.Index = i : x.DisplayName = "IPAddress" : x.Switch = "/ipaddress:"
            x.InputControlType = InputControlTypeEnum.TextBox
            x.ConcatenateTextValueToPrevText = True
            x.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            x.SyntaxPosition = j : ReDim Preserve .Item(i) : .Item(i) = x

            ' i holds the last index used, here 8, so Count becomes 9.
            .Count = i + 1
        End With
    End Function
End Module
Module Cluster_List
    ''' <summary>
    ''' Holds a single DomainName item and no ClusterName item. j starts at 2 instead of 3, so
    ''' DomainName sits at position 3, one place earlier than the first custom item in the other
    ''' builders. Count ends at 1.
    ''' </summary>
    Function InitializeClusterListData() As MyCommandItemCollection

        With InitializeClusterListData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim x As New MyCommandItem
            Dim i As Integer = -1 : Dim j As Integer = 2

            x = InitializeMyCommandItem() : i += 1 : j += 1
            x.Index = i : x.DisplayName = "DomainName" : x.Switch = ":"
            x.InputControlType = InputControlTypeEnum.TextBox
            ' Both concatenate flags are set, so the ":" switch and the typed value are joined
            ' onto the text before them. The same pattern is used for every ":" item in this
            ' module.
            x.ConcatenateSwitchToPrevText = True
            x.ConcatenateTextValueToPrevText = True
            x.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            x.SyntaxPosition = j : ReDim Preserve .Item(i) : .Item(i) = x

            .Count = i + 1
        End With
    End Function
End Module
Module Cluster_Properties

    ''' <summary>
    ''' Builds four items, Count 4: ClusterName, PropertyList at position 4, PropertyName(s) at 5
    ''' and UseDefault at 6.
    ''' </summary>
    Function InitializeClusterPropertiesData() As MyCommandItemCollection

        With InitializeClusterPropertiesData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim x As New MyCommandItem
            Dim i As Integer = -1 : Dim j As Integer = 3

            i += 1 : ReDim Preserve .Item(i)
            .Item(i) = InitializeClusterClusterNameSharedSwitchData()
            .Item(i).Index = i
            .Item(i).IsRequired = False
            .Item(i).DisplayName = "ClusterName"

            x = InitializeMyCommandItem() : i += 1 : j += 1
            ' PropertyList sets no Switch, so it keeps the value InitializeMyCommandItem supplies.
            ' Its ExclusiveList names ":", and PropertyName(s) names PropertyList, so the
            ' exclusion is written on both sides.
            x.Index = i : x.DisplayName = "PropertyList"
            x.ExclusiveList = ":-"
            x.InputControlType = InputControlTypeEnum.TextBox
            x.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            x.SyntaxPosition = j : ReDim Preserve .Item(i) : .Item(i) = x

            x = InitializeMyCommandItem() : i += 1 : j += 1
            x.Index = i : x.DisplayName = "PropertyName(s)" : x.Switch = ":"
            x.ExclusiveList = "-PropertyList-"
            x.InputControlType = InputControlTypeEnum.TextBox
            x.ConcatenateTextValueToPrevText = True
            x.ConcatenateSwitchToPrevText = True
            x.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            x.SyntaxPosition = j : ReDim Preserve .Item(i) : .Item(i) = x

            x = InitializeMyCommandItem() : i += 1 : j += 1
            ' UseDefault is linked to PropertyName(s) through its DependencyPolicies string, in
            ' the same format Password uses for the user switch.
            x.Index = i : x.DisplayName = "UseDefault" : x.Switch = "/usedefault" : x.DependencyPolicies = "PropertyName(s)^14~24"
            x.InputControlType = InputControlTypeEnum.CheckBox
            x.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            x.SyntaxPosition = j : ReDim Preserve .Item(i) : .Item(i) = x

            .Count = i + 1
        End With
    End Function
End Module
Module Cluster_QuorumResource

    ''' <summary>
    ''' Builds four items, Count 4: ClusterName, ResourceName at position 4, Path at 5 and
    ''' MaximumLogSize at 6.
    ''' </summary>
    Function InitializeClusterQuorumResourceData() As MyCommandItemCollection

        With InitializeClusterQuorumResourceData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim x As New MyCommandItem
            Dim i As Integer = -1 : Dim j As Integer = 3

            i += 1 : ReDim Preserve .Item(i)
            .Item(i) = InitializeClusterClusterNameSharedSwitchData()
            .Item(i).Index = i
            .Item(i).IsRequired = False
            .Item(i).DisplayName = "ClusterName"

            x = InitializeMyCommandItem() : i += 1 : j += 1
            x.Index = i : x.DisplayName = "ResourceName" : x.Switch = ":"
            x.InputControlType = InputControlTypeEnum.TextBox
            x.ConcatenateTextValueToPrevText = True
            x.ConcatenateSwitchToPrevText = True
            x.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            x.SyntaxPosition = j : ReDim Preserve .Item(i) : .Item(i) = x

            x = InitializeMyCommandItem() : i += 1 : j += 1
            '/path:pathname 
            x.Index = i : x.DisplayName = "Path" : x.Switch = "/path:"
            ' Path is the only item in these builders with AutoQuote and a browse dialog, here a
            ' folder picker. The typed value is still joined straight after "/path:".
            x.BrowseDialogType = BrowseDialogTypeStruct.FileSave_Folder
            x.InputControlType = InputControlTypeEnum.TextBox
            x.AutoQuote = True
            x.ConcatenateTextValueToPrevText = True
            x.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            x.SyntaxPosition = j : ReDim Preserve .Item(i) : .Item(i) = x

            x = InitializeMyCommandItem() : i += 1 : j += 1
            ' The log size is a plain text box, and nothing here checks that the value is numeric.
            x.Index = i : x.DisplayName = "MaximumLogSize(Bytes)" : x.Switch = "/maxlogsize:"
            x.InputControlType = InputControlTypeEnum.TextBox
            x.ConcatenateTextValueToPrevText = True
            x.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            x.SyntaxPosition = j : ReDim Preserve .Item(i) : .Item(i) = x

            .Count = i + 1
        End With
    End Function
End Module
Module Cluster_RegAdminExt

    ''' <summary>
    ''' Builds two items, Count 2: ClusterName is made optional and the extension DLL list is
    ''' required.
    ''' </summary>
    Function InitializeClusterRegAdminExtData() As MyCommandItemCollection

        With InitializeClusterRegAdminExtData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim x As New MyCommandItem
            Dim i As Integer = -1 : Dim j As Integer = 3

            i += 1 : ReDim Preserve .Item(i)
            .Item(i) = InitializeClusterClusterNameSharedSwitchData()
            .Item(i).Index = i
            .Item(i).IsRequired = False
            .Item(i).DisplayName = "ClusterName"

            x = InitializeMyCommandItem() : i += 1 : j += 1
            x.Index = i : x.DisplayName = "AdminExtensionDLL(s)" : x.Switch = ":"
            x.InputControlType = InputControlTypeEnum.TextBox
            x.IsRequired = True
            x.ConcatenateTextValueToPrevText = True
            x.ConcatenateSwitchToPrevText = True
            x.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            x.SyntaxPosition = j : ReDim Preserve .Item(i) : .Item(i) = x

            .Count = i + 1
        End With
    End Function
End Module
Module Cluster_Rename

    ''' <summary>
    ''' Builds two items, Count 2: ClusterName is optional and NewClusterName is required.
    ''' </summary>
    Function InitializeClusterRenameData() As MyCommandItemCollection

        With InitializeClusterRenameData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim x As New MyCommandItem
            Dim i As Integer = -1 : Dim j As Integer = 3

            i += 1 : ReDim Preserve .Item(i)
            .Item(i) = InitializeClusterClusterNameSharedSwitchData()
            .Item(i).Index = i
            .Item(i).IsRequired = False
            .Item(i).DisplayName = "ClusterName"

            x = InitializeMyCommandItem() : i += 1 : j += 1
            x.Index = i : x.DisplayName = "NewClusterName" : x.Switch = ":"
            x.InputControlType = InputControlTypeEnum.TextBox
            x.IsRequired = True
            x.ConcatenateTextValueToPrevText = True
            x.ConcatenateSwitchToPrevText = True
            x.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            x.SyntaxPosition = j : ReDim Preserve .Item(i) : .Item(i) = x

            .Count = i + 1
        End With
    End Function
End Module
Module Cluster_Set_FailureActions

    ''' <summary>
    ''' Unlike most builders here, it leaves ClusterName's IsRequired as the shared initializer set
    ''' it. The NodeName(s) item that follows is required.
    ''' </summary>
    Function InitializeClusterSetFailureActionsData() As MyCommandItemCollection

        With InitializeClusterSetFailureActionsData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim x As New MyCommandItem
            Dim i As Integer = -1 : Dim j As Integer = 3

            i += 1 : ReDim Preserve .Item(i)
            .Item(i) = InitializeClusterClusterNameSharedSwitchData()
            .Item(i).Index = i
            .Item(i).DisplayName = "ClusterName"

            x = InitializeMyCommandItem() : i += 1 : j += 1
            x.Index = i : x.DisplayName = "NodeName(s)" : x.Switch = ":"
            x.InputControlType = InputControlTypeEnum.TextBox
            x.IsRequired = True
            x.ConcatenateTextValueToPrevText = True
            x.ConcatenateSwitchToPrevText = True
            x.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            x.SyntaxPosition = j : ReDim Preserve .Item(i) : .Item(i) = x

            .Count = i + 1
        End With
    End Function
End Module
Module Cluster_Set_NetworkPriority

    ''' <summary>
    ''' Like the failure-actions builder, it does not override ClusterName's IsRequired. Network(s)
    ''' is the only other item, and it stays at the default requirement.
    ''' </summary>
    Function InitializeClusterSetNetworkPriorityData() As MyCommandItemCollection

        With InitializeClusterSetNetworkPriorityData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim x As New MyCommandItem
            Dim i As Integer = -1 : Dim j As Integer = 3

            i += 1 : ReDim Preserve .Item(i)
            .Item(i) = InitializeClusterClusterNameSharedSwitchData()
            .Item(i).Index = i
            .Item(i).DisplayName = "ClusterName"

            x = InitializeMyCommandItem() : i += 1 : j += 1
            x.Index = i : x.DisplayName = "Network(s)" : x.Switch = ":"
            x.InputControlType = InputControlTypeEnum.TextBox
            x.ConcatenateTextValueToPrevText = True
            x.ConcatenateSwitchToPrevText = True
            x.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            x.SyntaxPosition = j : ReDim Preserve .Item(i) : .Item(i) = x

            .Count = i + 1
        End With
    End Function
End Module
Module Cluster_Set
    ''' <summary>
    ''' Builds a two-entry branch. Each entry pairs a switch with a sub-collection from one of the
    ''' leaf builders above, so Count ends at 2.
    ''' </summary>
    Function InitializeClusterSetData() As MyCommandItemCollection

        With InitializeClusterSetData
            ' ExtractDataOfSelectedItemOnly is True and IsEndOfBranch is left unset, unlike in the
            ' leaf builders, so this collection is marked as a choice between its entries rather
            ' than a flat list.
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1

            Dim i As Integer = -1 : Dim j As Integer = 3

            ' These entries are not reset through InitializeMyCommandItem, so only the fields
            ' written here are set. Both share SyntaxPosition 3, and the first item after
            ' ClusterName in each sub-collection sits at 4, directly after the chosen switch.
            i += 1 : ReDim Preserve .Item(i)
            .Item(i).DisplayName = "FailureActions" : .Item(i).SyntaxPosition = j : .Item(i).Switch = "/setfailureactions" : .Item(i).Index = i
            ' Each call to InitializeClusterSetData rebuilds both sub-collections by calling their
            ' leaf builders again.
            .Item(i).SubCommandsCollection = InitializeClusterSetFailureActionsData()

            i += 1 : ReDim Preserve .Item(i)
            .Item(i).DisplayName = "NetworkPriority" : .Item(i).SyntaxPosition = j : .Item(i).Switch = "/setnetpriority" : .Item(i).Index = i
            .Item(i).SubCommandsCollection = InitializeClusterSetNetworkPriorityData()

            ' Two entries were added, so i is 1 and Count becomes 2.
            .Count = i + 1
        End With
    End Function

End Module
