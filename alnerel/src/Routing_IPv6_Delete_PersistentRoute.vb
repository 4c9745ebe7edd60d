''' <summary>
''' Builds the field list for deleting a persistent IPv6 route and returns it as a
''' MyCommandItemCollection. Each field is a MyCommandItem with its switch text, input control,
''' required flag and SyntaxPosition. Every block runs the same steps in the same order: get a fresh
''' item, advance the index and position together, set properties, grow the array, then store the
''' item. The shared globalNextSyntaxPosition_ counter is read once on entry, so its value then
''' decides every position handed out. Help is appended last and Count is taken from the final
''' index.
''' </summary>
Module Routing_IPv6_Delete_PersistentRoute
    ''' <summary>
    ''' Builds the fields for deleting a persistent IPv6 route: dest, prefixlength, name and nhop,
    ''' then Help, with indexes 0 to 4. Unlike the filter lists, Interface Name comes third, so its
    ''' SyntaxPosition is third too.
    ''' </summary>
    Public Function InitializeNetshRoutingIPv6DeletePersistentRouteData() As MyCommandItemCollection
        Dim CommandCollection As New MyCommandItemCollection
        CommandCollection.ExtractDataOfSelectedItemOnly = False
        ' Set the same way as in the filter field lists; keep these three settings alike when
        ' adding another field list.
        CommandCollection.IsEndOfBranch = True
        CommandCollection.CurrentlySelectedItemIndex = -1
        Dim InstanceMyCommandItem As New MyCommandItem
        ' Starting at -1 means the first increment gives index 0. SyntaxPos has no value until it
        ' is copied from the counter below.
        Dim ItemIndex As Integer = -1
        Dim SyntaxPos As Integer
        ' The counter moves by one and the fields number from there. Example: 5 on entry gives 6,
        ' dest 7, name 9, nhop 10 and Help 11.
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
        SyntaxPos = globalNextSyntaxPosition_

        ' Reassigned before every field so the previous field's settings don't carry over.
        InstanceMyCommandItem = InitializeMyCommandItem()

        ' Index and position always advance as a pair, so SyntaxPosition equals counter + 1 +
        ' Index. With a counter of 6, dest is index 0 at position 7.
        ItemIndex = ItemIndex + 1
        SyntaxPos = SyntaxPos + 1
        InstanceMyCommandItem.Index = ItemIndex
        InstanceMyCommandItem.DisplayName = "Destination Address"
        InstanceMyCommandItem.Switch = "dest="
        InstanceMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        InstanceMyCommandItem.IsRequired = True
        InstanceMyCommandItem.AutoQuote = True
        InstanceMyCommandItem.ConcatenateTextValueToPrevText = True
        InstanceMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        InstanceMyCommandItem.SyntaxPosition = SyntaxPos

        ' The first call creates a one-slot array. Each later block adds exactly one slot, so
        ' storing without this ReDim would index past the end.
        ReDim Preserve CommandCollection.Item(ItemIndex)
        CommandCollection.Item(ItemIndex) = InstanceMyCommandItem

        InstanceMyCommandItem = InitializeMyCommandItem()

        ItemIndex = ItemIndex + 1
        SyntaxPos = SyntaxPos + 1
        InstanceMyCommandItem.Index = ItemIndex
        InstanceMyCommandItem.DisplayName = "Prefix Length"
        InstanceMyCommandItem.Switch = "prefixlength="
        InstanceMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        InstanceMyCommandItem.IsRequired = True
        InstanceMyCommandItem.AutoQuote = True
        InstanceMyCommandItem.ConcatenateTextValueToPrevText = True
        InstanceMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        InstanceMyCommandItem.SyntaxPosition = SyntaxPos

        ReDim Preserve CommandCollection.Item(ItemIndex)
        CommandCollection.Item(ItemIndex) = InstanceMyCommandItem

        InstanceMyCommandItem = InitializeMyCommandItem()

        ItemIndex = ItemIndex + 1
        SyntaxPos = SyntaxPos + 1
        InstanceMyCommandItem.Index = ItemIndex
        InstanceMyCommandItem.DisplayName = "Interface Name"
        InstanceMyCommandItem.Switch = "name="
        ' Keep at 43 like the Interface Name fields of the filter lists.
        InstanceMyCommandItem.SharedValuesGroupIndex = 43 'network interface index
        InstanceMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        ' Of the four fields, only this one gets a browse dialog.
        InstanceMyCommandItem.BrowseDialogType = BrowseDialogTypeStruct.NicName
        InstanceMyCommandItem.IsRequired = True
        InstanceMyCommandItem.AutoQuote = True
        InstanceMyCommandItem.ConcatenateTextValueToPrevText = True
        InstanceMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        InstanceMyCommandItem.SyntaxPosition = SyntaxPos

        ReDim Preserve CommandCollection.Item(ItemIndex)
        CommandCollection.Item(ItemIndex) = InstanceMyCommandItem

        InstanceMyCommandItem = InitializeMyCommandItem()

        ItemIndex = ItemIndex + 1
        SyntaxPos = SyntaxPos + 1
        InstanceMyCommandItem.Index = ItemIndex
        InstanceMyCommandItem.DisplayName = "Next Hop Address"
        InstanceMyCommandItem.Switch = "nhop="
        ' Next Hop Address is the only field here without IsRequired.
        InstanceMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        ' Left optional, but quoting, concatenation and colour are the same as on the required
        ' fields.
        InstanceMyCommandItem.AutoQuote = True
        InstanceMyCommandItem.ConcatenateTextValueToPrevText = True
        InstanceMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        InstanceMyCommandItem.SyntaxPosition = SyntaxPos

        ReDim Preserve CommandCollection.Item(ItemIndex)
        CommandCollection.Item(ItemIndex) = InstanceMyCommandItem


        ' Help gets no InputControlType, IsRequired or AutoQuote. It is marked only by IsHelpItem
        ' and runs on double-click.
        Dim InstanceMyHelpItem_1 As New MyCommandItem

        ItemIndex = ItemIndex + 1
        ' Takes the position after nhop: with a counter of 6, that is 11.
        SyntaxPos = SyntaxPos + 1
        InstanceMyHelpItem_1.Index = ItemIndex
        InstanceMyHelpItem_1.DisplayName = "Help"
        InstanceMyHelpItem_1.Switch = "?"
        InstanceMyHelpItem_1.ExecuteOnDBLClick = True
        InstanceMyHelpItem_1.PermanentBgColor = globalHelpItemBackgroundColoR_
        InstanceMyHelpItem_1.IsHelpItem = True
        InstanceMyHelpItem_1.SyntaxPosition = SyntaxPos
        ReDim Preserve CommandCollection.Item(ItemIndex)
        CommandCollection.Item(ItemIndex) = InstanceMyHelpItem_1

        ' 4 + 1 = 5 entries, Help included.
        CommandCollection.Count = ItemIndex + 1
        ' Returned with CurrentlySelectedItemIndex still at -1, so nothing starts out selected.
        Return CommandCollection
    End Function
End Module
