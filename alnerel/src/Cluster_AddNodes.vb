Module Cluster_AddNodes
    'NOTE: YOU MUST ONLY CREATE ONE cluster add nodes command with all its switches
    'No other command will execute this command....command is requested from the cluster command

    Public Function InitializeClusterAddNodesData() As MyCommandItemCollection

        Dim newCommandItemCollection As MyCommandItemCollection
        newCommandItemCollection.ExtractDataOfSelectedItemOnly = False 'Do not generate commands for items under this root node (All items are grouped)
        newCommandItemCollection.IsEndOfBranch = True
        newCommandItemCollection.CurrentlySelectedItemIndex = -1
        Dim SingleCommandItem As MyCommandItem
        Dim PointerToLastCreatedItem As Integer = -1
        'Note: The CurrentSyntaxLevel is incremented when a numeric parameter is encountered and if the parameter is selected: the Syntax level is used to to specify the parameter position on the 
        'prompt line in relation to other command-line parameters (applicable only to Add and Remove operations of the Cluster node except Author node)
        Dim CurrentSyntaxLevel As Integer = 3 'Syntanx position 1 used by Cluster Node while 2 is used by ClusterName node (Shared Item)


        '-------------------------------------------------------------------------------------------------------------------------------
        'Create the ClusterName Shared command in the 'AvailabilityAndScalability' Branch just like any other command (but shared)
        '-------------------------------------------------------------------------------------------------------------------------------
        'Here the shared ClusterName CommandItem in MyCommandItem.SharedItems is imported
        PointerToLastCreatedItem += 1
        ' Entry 0 is the shared ClusterName item taken from slot 38 of SharedItems. Its Index is
        ' then set to 0 to match its position in this collection.
        ReDim Preserve newCommandItemCollection.Item(PointerToLastCreatedItem)
        newCommandItemCollection.Item(PointerToLastCreatedItem) = _Cluster_ClusterName_Shared_Switch.InitializeClusterClusterNameSharedSwitchData()
        newCommandItemCollection.Item(PointerToLastCreatedItem).Index = PointerToLastCreatedItem
        ' The shared item is built with IsRequired True. This collection sets its own entry to
        ' False, whereas Change Password keeps it required.
        newCommandItemCollection.Item(PointerToLastCreatedItem).IsRequired = False
        newCommandItemCollection.Item(PointerToLastCreatedItem).DisplayName = "ClusterName"

        '-------------------------------------------------------------------------------------------------------------------------------
        'Create "NodeName(s)" Command
        '-------------------------------------------------------------------------------------------------------------------------------
        'Initialize an empty object
        SingleCommandItem = InitializeMyCommandItem()
        'all command member data collections have to have a first element. This is usually the root node name. In this
        'treeview, each node selected is a command with no root so the first command member is a command.
        PointerToLastCreatedItem += 1
        ' The level starts at 3 and is raised before each item. This gives NodeName(s) 4, Verbose
        ' 5, UnAttended 6, Wizard 7, Minimum 8 and ServiceAccountPassword 9. No item here is
        ' assigned position 3.
        CurrentSyntaxLevel += 1
        With SingleCommandItem
            'Give It an index
            .Index = PointerToLastCreatedItem
            .DisplayName = "NodeName(s)"
            ' The switch is ":" with both concatenate flags set, so the node names attach to the
            ' text before them. Keep this item directly after the ClusterName entry, whose switch
            ' "/cluster:" it follows.
            .Switch = ":"
            .InputControlType = Declarations.InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .ConcatenateSwitchToPrevText = True
            .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = CurrentSyntaxLevel

            ReDim Preserve newCommandItemCollection.Item(PointerToLastCreatedItem) 'All custom properties have to be set to nothing to extend properly
            newCommandItemCollection.Item(PointerToLastCreatedItem) = SingleCommandItem
        End With

        '########################### PAGE 1 OPTION ITEMS #####################################################

        '-------------------------------------------------------------------------------------------------------------------------------
        'Create "Verbose" Command
        '-------------------------------------------------------------------------------------------------------------------------------
        'Initialize an empty object
        SingleCommandItem = InitializeMyCommandItem()
        'all command member data collections have to have a first element. This is usually the root node name. In this
        'treeview, each node selected is a command with no root so the first command member is a command.
        PointerToLastCreatedItem += 1
        CurrentSyntaxLevel += 1
        With SingleCommandItem
            'Give It an index
            .Index = PointerToLastCreatedItem
            .DisplayName = "Verbose"
            .Switch = "/verbose"
            ' ExclusiveList holds switches, each closed by "-". Verbose and UnAttended each name
            ' /wizard, and Wizard names both of them, so every exclusion is listed on both sides.
            ' A new conflicting switch must be added to each list it conflicts with.
            .ExclusiveList = "/wizard-"
            .InputControlType = Declarations.InputControlTypeEnum.CheckBox
            .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = CurrentSyntaxLevel

            ReDim Preserve newCommandItemCollection.Item(PointerToLastCreatedItem) 'All custom properties have to be set to nothing to extend properly
            newCommandItemCollection.Item(PointerToLastCreatedItem) = SingleCommandItem
        End With

        '-------------------------------------------------------------------------------------------------------------------------------
        'Create "UnAttended" command item (data initialization for each command: Represented here as a member item of an array)
        '-------------------------------------------------------------------------------------------------------------------------------
        'Initialize an empty object
        SingleCommandItem = InitializeMyCommandItem()
        'all command member data collections have to have a first element. This is usually the root node name. In this
        'treeview, each node selected is a command with no root so the first command member is a command.
        PointerToLastCreatedItem += 1
        CurrentSyntaxLevel += 1
        With SingleCommandItem
            'Give It an index
            .Index = PointerToLastCreatedItem
            .DisplayName = "UnAttended"
            .Switch = "/unattended"
            .ExclusiveList = "/wizard-"
            .InputControlType = Declarations.InputControlTypeEnum.CheckBox
            .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = CurrentSyntaxLevel

            ReDim Preserve newCommandItemCollection.Item(PointerToLastCreatedItem) 'All custom properties have to be set to nothing to extend properly
            newCommandItemCollection.Item(PointerToLastCreatedItem) = SingleCommandItem
        End With

        '-------------------------------------------------------------------------------------------------------------------------------
        'Create "Wizard" Command
        '-------------------------------------------------------------------------------------------------------------------------------
        SingleCommandItem = InitializeMyCommandItem()

        PointerToLastCreatedItem += 1
        CurrentSyntaxLevel += 1
        With SingleCommandItem
            'Give It an index
            .Index = PointerToLastCreatedItem
            .DisplayName = "Wizard"
            .Switch = "/wizard"
            ' This list has two entries, "/verbose-" and "/unattended-", matching the two items
            ' that name "/wizard-".
            .ExclusiveList = "/verbose-/unattended-"
            .InputControlType = Declarations.InputControlTypeEnum.CheckBox
            .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = CurrentSyntaxLevel

            ReDim Preserve newCommandItemCollection.Item(PointerToLastCreatedItem) 'All custom properties have to be set to nothing to extend properly
            newCommandItemCollection.Item(PointerToLastCreatedItem) = SingleCommandItem
        End With

        '-------------------------------------------------------------------------------------------------------------------------------
        'Create "Minimum" Command
        '-------------------------------------------------------------------------------------------------------------------------------
        SingleCommandItem = InitializeMyCommandItem()

        PointerToLastCreatedItem += 1
        CurrentSyntaxLevel += 1
        With SingleCommandItem
            'Give It an index
            .Index = PointerToLastCreatedItem
            .DisplayName = "Minimum"
            .Switch = "/minimum"
            ' Minimum sets no ExclusiveList, so it can be combined with any of the three mode
            ' switches.
            .InputControlType = Declarations.InputControlTypeEnum.CheckBox
            .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = CurrentSyntaxLevel

            ReDim Preserve newCommandItemCollection.Item(PointerToLastCreatedItem) 'All custom properties have to be set to nothing to extend properly
            newCommandItemCollection.Item(PointerToLastCreatedItem) = SingleCommandItem
        End With

        '-------------------------------------------------------------------------------------------------------------------------------
        'Create "ServiceAccountPassword" Command (This is placed in a groupbox with 3 other switches on pAGE 1 for "Batch Installation")
        '-------------------------------------------------------------------------------------------------------------------------------
        SingleCommandItem = InitializeMyCommandItem()

        PointerToLastCreatedItem += 1
        CurrentSyntaxLevel += 1
        With SingleCommandItem
            'Give It an index
            .Index = PointerToLastCreatedItem
            .DisplayName = "ServiceAccountPassword"
            .Switch = "/password:"
            .InputControlType = Declarations.InputControlTypeEnum.TextBox
            ' IsPassword marks this textbox as holding a password. Like the shared "/cluster:"
            ' item, the switch ends in a colon and ConcatenateTextValueToPrevText is set.
            .IsPassword = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = CurrentSyntaxLevel

            ReDim Preserve newCommandItemCollection.Item(PointerToLastCreatedItem) 'All custom properties have to be set to nothing to extend properly
            newCommandItemCollection.Item(PointerToLastCreatedItem) = SingleCommandItem
        End With

        ' Seven items leave the pointer at 6, so Count is 7.
        newCommandItemCollection.Count = PointerToLastCreatedItem + 1  'Establish the number of nodes on this branch

        Return newCommandItemCollection
    End Function
End Module
