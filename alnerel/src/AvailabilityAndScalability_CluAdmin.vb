Module AvailabilityAndScalability_CluAdmin

    ''' <summary>
    ''' Returns the grouped options of the CluAdmin root: four option items and a trailing Help
    ''' item, all in one branch with no deeper levels.
    ''' </summary>
    Public Function InitializeAvailabilityAndScalabilityCluAdminData() As MyCommandItemCollection

        Dim newCommandItemCollection As MyCommandItemCollection
        newCommandItemCollection.ExtractDataOfSelectedItemOnly = False 'Do not generate commands for items under this root node (All items are grouped)
        ' IsEndOfBranch marks these items as leaves, and none of them is given a
        ' SubCommandsCollection.
        newCommandItemCollection.IsEndOfBranch = True
        newCommandItemCollection.CurrentlySelectedItemIndex = -1
        Dim SingleCommandItem As MyCommandItem
        Dim PointerToLastCreatedItem As Integer = -1
        'Note: The CurrentSyntaxLevel is incremented when a numeric parameter is encountered and if the parameter is selected: the Syntax level is used to to specify the parameter position on the 
        'prompt line in relation to other command-line parameters (applicable only to Add and Remove operations of the Cluster node except Author node)
        Dim CurrentSyntaxLevel As Integer = 1

        '--------------------------------
        '   NoReconnect Command
        '--------------------------------

        'Initialize an empty object
        SingleCommandItem = InitializeMyCommandItem()
        ' The syntax level is raised before each item, so the first item gets position 2, just
        ' after the root at 1. This gives NoReconnect 2, IPAddress 3, ConnectToLocalNode 4,
        ' ClusterName | NodeName 5 and Help 6.
        PointerToLastCreatedItem += 1
        CurrentSyntaxLevel += 1
        With SingleCommandItem

            .Index = PointerToLastCreatedItem
            .DisplayName = "NoReconnect"
            .Switch = "/noreconnect"
            .InputControlType = Declarations.InputControlTypeEnum.CheckBox
            .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = CurrentSyntaxLevel

            ReDim Preserve newCommandItemCollection.Item(PointerToLastCreatedItem)
            newCommandItemCollection.Item(PointerToLastCreatedItem) = SingleCommandItem
        End With

        'Command Add IP Address
        'Initialize an empty object
        SingleCommandItem = InitializeMyCommandItem()
        'all command member data collections have to have a first element. This is usually the root node name. In this
        'treeview, each node selected is a command with no root so the first command member is a command.
        PointerToLastCreatedItem += 1
        CurrentSyntaxLevel += 1
        With SingleCommandItem
            'Give It an index
            .Index = PointerToLastCreatedItem
            .DisplayName = "IPAddress"
            ' No Switch is set for this textbox, unlike the checkboxes. What it contributes is the
            ' typed value.
            .InputControlType = Declarations.InputControlTypeEnum.TextBox
            .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = CurrentSyntaxLevel

            ReDim Preserve newCommandItemCollection.Item(PointerToLastCreatedItem) 'All custom properties have to be set to nothing to extend properly
            newCommandItemCollection.Item(PointerToLastCreatedItem) = SingleCommandItem
        End With

        'Command ConnectToLocalNode
        'Initialize an empty object
        SingleCommandItem = InitializeMyCommandItem()
        'all command member data collections have to have a first element. This is usually the root node name. In this
        'treeview, each node selected is a command with no root so the first command member is a command.
        PointerToLastCreatedItem += 1
        CurrentSyntaxLevel += 1
        With SingleCommandItem
            'Give It an index
            .Index = PointerToLastCreatedItem
            .DisplayName = "ConnectToLocalNode"
            ' The switch is a single dot. Because the item is a checkbox, selecting it contributes
            ' "." at position 4.
            .Switch = "."
            .InputControlType = Declarations.InputControlTypeEnum.CheckBox
            .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = CurrentSyntaxLevel

            ReDim Preserve newCommandItemCollection.Item(PointerToLastCreatedItem) 'All custom properties have to be set to nothing to extend properly
            newCommandItemCollection.Item(PointerToLastCreatedItem) = SingleCommandItem
        End With

        'Command ClusterName | NodeName (Textbox)
        'Initialize an empty object
        SingleCommandItem = InitializeMyCommandItem()
        'all command member data collections have to have a first element. This is usually the root node name. In this
        'treeview, each node selected is a command with no root so the first command member is a command.
        PointerToLastCreatedItem += 1
        CurrentSyntaxLevel += 1
        With SingleCommandItem
            'Give It an index
            .Index = PointerToLastCreatedItem
            .DisplayName = "ClusterName | NodeName"
            ' Like IPAddress, this textbox has no Switch set, so only the typed value is placed at
            ' position 5.
            .InputControlType = Declarations.InputControlTypeEnum.TextBox
            .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = CurrentSyntaxLevel

            ReDim Preserve newCommandItemCollection.Item(PointerToLastCreatedItem) 'All custom properties have to be set to nothing to extend properly
            newCommandItemCollection.Item(PointerToLastCreatedItem) = SingleCommandItem
        End With

        '-------------------------------------------------------------------------------------------------------------------------------
        'Create "Help" Item - We need to add the help items as required by Apptimizer '(This step was missing from DOS Optimizer)
        '-------------------------------------------------------------------------------------------------------------------------------
        Dim HelpCommandItem As MyCommandItem
        ' HelpCommandItem is not passed through InitializeMyCommandItem. Any field that function
        ' would set keeps its default here, and only the fields assigned below differ.
        PointerToLastCreatedItem += 1
        CurrentSyntaxLevel += 1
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

        ' Five items leave the pointer at 4, so Count is 5, and the Help item is included in that
        ' count.
        newCommandItemCollection.Count = PointerToLastCreatedItem + 1  'Establish the number of nodes on this branch
        'The command collection item has to be returned with the node data intact
        Return newCommandItemCollection
    End Function
End Module
