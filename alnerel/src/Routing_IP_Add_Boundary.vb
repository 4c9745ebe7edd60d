''' <summary>
''' Builds the fixed parameter list for adding an IP routing boundary: interface name, group
''' address, group mask, scope name and a help item. Unlike the demand-dial builders, it sizes the
''' array up front and hard-codes indices and syntax positions 6 to 10, leaving the shared syntax
''' counter untouched.
''' </summary>
Module Routing_IP_Add_Boundary


    Function InitializeNetshRoutingIPAddBoundaryData() As MyCommandItemCollection

        Dim coll As MyCommandItemCollection

        coll.Count = 5
        ' ReDim with upper bound 4 gives slots 0 to 4, which matches Count = 5 set above; adding
        ' an item means changing both of these and the hard-coded indices.
        ReDim coll.Item(4)
        coll.ExtractDataOfSelectedItemOnly = False
        coll.IsEndOfBranch = True
        coll.CurrentlySelectedItemIndex = -1
        coll.ParentName = "DNSCMD /ZoneAdd"
        Dim tmpCmd As MyCommandItem

        ' Each item starts from Nothing, so only the fields assigned before it is stored are given
        ' values.
        tmpCmd = Nothing

        tmpCmd.Index = 0
        tmpCmd.DisplayName = "Interface Name"
        tmpCmd.Switch = "name="
        tmpCmd.SharedValuesGroupIndex = 43
        tmpCmd.ConcatenateTextValueToPrevText = True
        ' Interface name is the only required item here. It uses the NIC-name browse dialog and
        ' group 43, and takes the group 3 colour while the rest use group 1.
        tmpCmd.BrowseDialogType = BrowseDialogTypeStruct.NicName
        tmpCmd.InputControlType = InputControlTypeEnum.TextBox
        tmpCmd.AutoQuote = True
        tmpCmd.IsRequired = True
        tmpCmd.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        tmpCmd.SyntaxPosition = 6
        coll.Item(0) = tmpCmd

        tmpCmd = Nothing


        tmpCmd.Index = 1
        tmpCmd.DisplayName = "Group Address"
        tmpCmd.Switch = "grpaddr="
        tmpCmd.ConcatenateTextValueToPrevText = True
        tmpCmd.InputControlType = InputControlTypeEnum.TextBox
        tmpCmd.AutoQuote = True
        tmpCmd.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpCmd.SyntaxPosition = 7
        coll.Item(1) = tmpCmd

        tmpCmd = Nothing

        tmpCmd.Index = 2
        tmpCmd.DisplayName = "Group Mask"
        tmpCmd.Switch = "grpmask="
        tmpCmd.InputControlType = InputControlTypeEnum.TextBox
        tmpCmd.AutoQuote = True
        tmpCmd.ConcatenateTextValueToPrevText = True
        tmpCmd.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpCmd.SyntaxPosition = 8
        coll.Item(2) = tmpCmd

        tmpCmd = Nothing


        tmpCmd.Index = 3
        tmpCmd.DisplayName = "Scope Name"
        tmpCmd.Switch = "scopename="
        tmpCmd.InputControlType = InputControlTypeEnum.TextBox
        tmpCmd.AutoQuote = True
        tmpCmd.ConcatenateTextValueToPrevText = True
        tmpCmd.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpCmd.SyntaxPosition = 9
        coll.Item(3) = tmpCmd

        Dim tmpHelpCommand As MyCommandItem

        tmpHelpCommand = Nothing

        tmpHelpCommand.Index = 4
        tmpHelpCommand.DisplayName = "Help"
        tmpHelpCommand.Switch = "?"
        tmpHelpCommand.ExecuteOnDBLClick = True
        tmpHelpCommand.PermanentBgColor = globalHelpItemBackgroundColoR_
        tmpHelpCommand.IsHelpItem = True
        tmpHelpCommand.SyntaxPosition = 10
        coll.Item(4) = tmpHelpCommand


        ' Count and the array size were both fixed at the top, so nothing is recomputed before
        ' returning.
        Return coll

    End Function

End Module
