''' <summary>
''' Builds the leaf parameter list used by the demand-dial show interface, PPP and security entries:
''' a required interface name and a help item, each with its own syntax position.
''' </summary>
Module Routing_DemandDial_Show_Interface

    Function InitializeNetshRoutingDemandDialShowInterfaceData() As MyCommandItemCollection
        Dim coll As MyCommandItemCollection
        coll.ExtractDataOfSelectedItemOnly = False
        coll.IsEndOfBranch = True

        coll.CurrentlySelectedItemIndex = -1

        Dim tmpCmd As MyCommandItem

        Dim ct As Integer = -1

        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
        ' Entering with the counter at 5 makes it 6; name then gets position 7 and help gets 8,
        ' while the shared counter is left at 6.
        Dim pos As Integer = globalNextSyntaxPosition_

        tmpCmd = InitializeMyCommandItem()

        ct = ct + 1
        pos = pos + 1
        tmpCmd.Index = ct
        tmpCmd.DisplayName = "Interface name"
        tmpCmd.Switch = "name="
        tmpCmd.SharedValuesGroupIndex = 43
        tmpCmd.InputControlType = InputControlTypeEnum.TextBox
        ' The name can be picked with the NIC-name browse dialog and shares group 43 with the
        ' other interface-name items.
        tmpCmd.BrowseDialogType = BrowseDialogTypeStruct.NicName
        tmpCmd.IsRequired = True
        tmpCmd.AutoQuote = True
        tmpCmd.ConcatenateTextValueToPrevText = True
        tmpCmd.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpCmd.SyntaxPosition = pos
        ReDim Preserve coll.Item(ct)
        coll.Item(ct) = tmpCmd


        Dim tmpHelpCommand As MyCommandItem

        tmpHelpCommand = Nothing

        ct = ct + 1
        pos = pos + 1
        tmpHelpCommand.Index = ct
        tmpHelpCommand.DisplayName = "Help"
        tmpHelpCommand.Switch = "?"
        tmpHelpCommand.ExecuteOnDBLClick = True
        tmpHelpCommand.PermanentBgColor = globalHelpItemBackgroundColoR_
        tmpHelpCommand.IsHelpItem = True
        tmpHelpCommand.SyntaxPosition = pos

        ReDim Preserve coll.Item(ct)
        coll.Item(ct) = tmpHelpCommand

        coll.Count = ct + 1
        Return coll
    End Function


End Module
