''' <summary>
''' Builds the leaf parameter list for showing the call back device: a name= text box and a help
''' item, each given its own syntax position after the level's base position.
''' </summary>
Module Routing_DemandDial_Show_CallBackDevice

    Function InitializeNetshRoutingDemandDialShowCallBackDeviceData() As MyCommandItemCollection
        Dim coll As MyCommandItemCollection
        coll.ExtractDataOfSelectedItemOnly = False
        coll.IsEndOfBranch = True

        coll.CurrentlySelectedItemIndex = -1

        Dim tmpCmd As MyCommandItem

        Dim ct As Integer = -1

        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
        Dim pos As Integer = globalNextSyntaxPosition_

        tmpCmd = InitializeMyCommandItem()

        ct = ct + 1
        pos = pos + 1
        tmpCmd.Index = ct
        tmpCmd.DisplayName = "name"
        tmpCmd.Switch = "name="
        tmpCmd.InputControlType = InputControlTypeEnum.TextBox
        ' Unlike the interface-name items elsewhere, this name is not marked required and has no
        ' browse dialog or shared-values group, only auto-quoting.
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

        ' With two items, ct ends at 1 and Count is 2.
        coll.Count = ct + 1
        Return coll
    End Function
End Module
