Module Cluster_ChangePassword
    'NOTE: YOU MUST ONLY CREATE ONE Cluster ChangePassword command with all its switches
    'No other command will execute this command....command is requested from the cluster command

    Public Function InitializeClusterChangePasswordData() As MyCommandItemCollection

        Dim newCommandItemCollection As MyCommandItemCollection
        ' All items in this collection are grouped into one command rather than each producing its
        ' own command.
        newCommandItemCollection.ExtractDataOfSelectedItemOnly = False 'Do not generate commands for items under this root node (All items are grouped)
        newCommandItemCollection.IsEndOfBranch = True
        newCommandItemCollection.CurrentlySelectedItemIndex = -1
        Dim SingleCommandItem As MyCommandItem
        ' The pointer starts at -1 so the imported ClusterName entry lands at index 0.
        Dim PointerToLastCreatedItem As Integer = -1
        'Note: The CurrentSyntaxLevel is incremented when a numeric parameter is encountered and if the parameter is selected: the Syntax level is used to to specify the parameter position on the 
        'prompt line in relation to other command-line parameters (applicable only to Add and Remove operations of the Cluster node except Author node)
        Dim CurrentSyntaxLevel As Integer = 3 'Syntanx position 1 used by Cluster Node while 2 is used by ClusterName node (Shared Item)


        '-------------------------------------------------------------------------------------------------------------------------------
        'Create the ClusterName Shared command in the 'Cluster' Branch just like any other command (but shared)
        '-------------------------------------------------------------------------------------------------------------------------------
        'Here SharedItemGroupIndexOfClusterNameSharedSwitch = ClusterName Collection of CommandItem as defined in MyCommandItem.SharedItems
        'ClusterName items have to be loaded at start-up or when added to tree or when tree is loaded in the AvailabilityAndScalability Procedure
        PointerToLastCreatedItem += 1
        ' Entry 0 comes from slot 38 of SharedItems and stays required, as the shared item defines
        ' it. Only Index and DisplayName are changed here.
        ReDim Preserve newCommandItemCollection.Item(PointerToLastCreatedItem)
        newCommandItemCollection.Item(PointerToLastCreatedItem) = _Cluster_ClusterName_Shared_Switch.InitializeClusterClusterNameSharedSwitchData() 'Import the shared item
        newCommandItemCollection.Item(PointerToLastCreatedItem).Index = PointerToLastCreatedItem
        ' The display name differs from Add Nodes, which uses "ClusterName". The switch
        ' "/cluster:" and SyntaxPosition 2 are kept from the shared item.
        newCommandItemCollection.Item(PointerToLastCreatedItem).DisplayName = "ClusterName(s)"

        '-------------------------------------------------------------------------------------------------------------------------------
        'Create "NewPassword" Command
        '-------------------------------------------------------------------------------------------------------------------------------
        'Initialize an empty object
        SingleCommandItem = InitializeMyCommandItem()
        'all command member data collections have to have a first element. This is usually the root node name. In this
        'treeview, each node selected is a command with no root so the first command member is a command.
        PointerToLastCreatedItem += 1
        ' Starting from 3 and raising the level before each item gives NewPassword 4, OldPassword
        ' 5, Force execution 6, NoOutputUnlessErrorOccurs 7, SkipDomaninController 8,
        ' ValidateAvailabilityOfClusterNodesOnly 9, VerboseOutput 10,
        ' DoNotPromptForMissingPasswords 11 and Help 12.
        CurrentSyntaxLevel += 1
        With SingleCommandItem
            'Give It an index
            .Index = PointerToLastCreatedItem
            .DisplayName = "NewPassword"
            ' The switch ":" with both concatenate flags set joins the new password onto the text
            ' before it. For that reason this item has to stay directly after the ClusterName
            ' entry.
            .Switch = ":"
            .InputControlType = Declarations.InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .ConcatenateSwitchToPrevText = True
            .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = CurrentSyntaxLevel

            ReDim Preserve newCommandItemCollection.Item(PointerToLastCreatedItem) 'All custom properties have to be set to nothing to extend properly
            newCommandItemCollection.Item(PointerToLastCreatedItem) = SingleCommandItem
        End With

        '-------------------------------------------------------------------------------------------------------------------------------
        'Create "OldPassword" Command (Required if chkNewPassword is checked)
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
            .DisplayName = "OldPassword"
            ' The switch "," with both concatenate flags set appends the old password after the
            ' new one. Swapping these two items would reverse the order of the pair on the command
            ' line.
            .Switch = ","
            ' This policy names the NewPassword item by its DisplayName, so renaming that item
            ' requires the same change in this string.
            .DependencyPolicies = "NewPassword^14~24"
            .InputControlType = Declarations.InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .ConcatenateSwitchToPrevText = True
            .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = CurrentSyntaxLevel

            ReDim Preserve newCommandItemCollection.Item(PointerToLastCreatedItem) 'All custom properties have to be set to nothing to extend properly
            newCommandItemCollection.Item(PointerToLastCreatedItem) = SingleCommandItem
        End With

        '-------------------------------------------------------------------------------------------------------------------------------
        'Create "Force Execution" Command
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
            .DisplayName = "Force execution"
            ' This checkbox and the five that follow each add one fixed switch and carry no
            ' ExclusiveList, so any combination of them can be selected.
            .Switch = "/force"
            .InputControlType = Declarations.InputControlTypeEnum.CheckBox
            .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = CurrentSyntaxLevel

            ReDim Preserve newCommandItemCollection.Item(PointerToLastCreatedItem) 'All custom properties have to be set to nothing to extend properly
            newCommandItemCollection.Item(PointerToLastCreatedItem) = SingleCommandItem
        End With

        '-------------------------------------------------------------------------------------------------------------------------------
        'Create "NoOutputUnlessErrorOccurs" Command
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
            .DisplayName = "NoOutputUnlessErrorOccurs"
            .Switch = "/quiet"
            .InputControlType = Declarations.InputControlTypeEnum.CheckBox
            .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = CurrentSyntaxLevel

            ReDim Preserve newCommandItemCollection.Item(PointerToLastCreatedItem) 'All custom properties have to be set to nothing to extend properly
            newCommandItemCollection.Item(PointerToLastCreatedItem) = SingleCommandItem
        End With

        '-------------------------------------------------------------------------------------------------------------------------------
        'Create "SkipDomaninController" Command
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
            .DisplayName = "SkipDomaninController"
            .Switch = "/skipdc"
            .InputControlType = Declarations.InputControlTypeEnum.CheckBox
            .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = CurrentSyntaxLevel

            ReDim Preserve newCommandItemCollection.Item(PointerToLastCreatedItem) 'All custom properties have to be set to nothing to extend properly
            newCommandItemCollection.Item(PointerToLastCreatedItem) = SingleCommandItem
        End With

        '-------------------------------------------------------------------------------------------------------------------------------
        'Create "ValidateAvailabilityOfClusterNodesOnly" Command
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
            .DisplayName = "ValidateAvailabilityOfClusterNodesOnly"
            .Switch = "/test"
            .InputControlType = Declarations.InputControlTypeEnum.CheckBox
            .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = CurrentSyntaxLevel

            ReDim Preserve newCommandItemCollection.Item(PointerToLastCreatedItem) 'All custom properties have to be set to nothing to extend properly
            newCommandItemCollection.Item(PointerToLastCreatedItem) = SingleCommandItem
        End With

        '-------------------------------------------------------------------------------------------------------------------------------
        'Create "VerboseOutput" Command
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
            .DisplayName = "VerboseOutput"
            ' The switch texts "/verbose" and "/unattended" are also used by Add Nodes, where they
            ' exclude /wizard. This collection has no /wizard item and sets no ExclusiveList on
            ' them.
            .Switch = "/verbose"
            .InputControlType = Declarations.InputControlTypeEnum.CheckBox
            .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = CurrentSyntaxLevel

            ReDim Preserve newCommandItemCollection.Item(PointerToLastCreatedItem) 'All custom properties have to be set to nothing to extend properly
            newCommandItemCollection.Item(PointerToLastCreatedItem) = SingleCommandItem
        End With

        '-------------------------------------------------------------------------------------------------------------------------------
        'Create "DoNotPromptForMissingPasswords" Command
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
            .DisplayName = "DoNotPromptForMissingPasswords"
            ' This uses the same "/unattended" switch as Add Nodes, here shown under a different
            ' display name.
            .Switch = "/unattended"
            .InputControlType = Declarations.InputControlTypeEnum.CheckBox
            .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = CurrentSyntaxLevel

            ReDim Preserve newCommandItemCollection.Item(PointerToLastCreatedItem) 'All custom properties have to be set to nothing to extend properly
            newCommandItemCollection.Item(PointerToLastCreatedItem) = SingleCommandItem
        End With

        '-------------------------------------------------------------------------------------------------------------------------------
        'Create "Help" Item - We need to add the help items as required by Apptimizer '(This step was missing from DOS Optimizer)
        '-------------------------------------------------------------------------------------------------------------------------------
        Dim HelpCommandItem As MyCommandItem
        ' HelpCommandItem is not passed through InitializeMyCommandItem, so only the fields
        ' assigned below differ from their defaults.
        PointerToLastCreatedItem += 1
        CurrentSyntaxLevel += 1
        ' At position 12, Help has the highest syntax position in this collection.
        With HelpCommandItem 'Command Help (fixed command must be the last tem under a root node)
            .Index = PointerToLastCreatedItem
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True 'When help container is selected and double-clicked, build command and display information in command preview pane
            .PermanentBgColor = Declarations.globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = CurrentSyntaxLevel

            ReDim Preserve newCommandItemCollection.Item(PointerToLastCreatedItem)
            newCommandItemCollection.Item(PointerToLastCreatedItem) = HelpCommandItem
        End With

        ' Ten items leave the pointer at 9, so Count is 10, including the Help item.
        newCommandItemCollection.Count = PointerToLastCreatedItem + 1  'Establish the number of nodes on this branch

        'The command collection item has to be returned with the node data intact
        Return newCommandItemCollection
    End Function
End Module
