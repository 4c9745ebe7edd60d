''' <summary>
''' Builds the parameter list for the Netsh RemoteAccess IKEv2 SA expiry setting: an expiry time and
''' a data size limit, both free-text fields, then a Help entry, with the collection marked as the
''' end of a branch. Slots are appended one by one with ReDim Preserve, indexed by a counter that
''' starts at -1. Syntax positions come from the shared globalNextSyntaxPosition_, which this call
''' advances by one; the items' own positions then count up from it locally.
''' </summary>
Module RemoteAccess_Set_IKEv2SAExpiry

    Public Function InitializeNetshRemoteAccessRemoteAccessSetIKEv2SAExpiryData() As MyCommandItemCollection
        Dim CommandItemCollection As New MyCommandItemCollection
        Dim CurrentMyCommandItem As MyCommandItem
        Dim c As Integer = -1

        CommandItemCollection.ExtractDataOfSelectedItemOnly = False
        CommandItemCollection.IsEndOfBranch = True


        CurrentMyCommandItem = New MyCommandItem
        CommandItemCollection.CurrentlySelectedItemIndex = -1
        ' With the global at 3 on entry, it becomes 4 and h starts at 4; the expiry time gets 5,
        ' the size limit 6 and Help 7, and the global stays at 4 afterwards.
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
        Dim h As Integer = globalNextSyntaxPosition_

        CurrentMyCommandItem = InitializeMyCommandItem()
        c = c + 1
        h = h + 1
        CurrentMyCommandItem.Index = c
        CurrentMyCommandItem.DisplayName = "SA expiry time (minutes)"
        CurrentMyCommandItem.Switch = "saexpirytime="
        CurrentMyCommandItem.InputControlType = InputControlTypeEnum.TextBox

        CurrentMyCommandItem.ConcatenateTextValueToPrevText = True
        CurrentMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        CurrentMyCommandItem.SyntaxPosition = h

        ' The first append turns c from -1 to 0, creating a one-slot array; later appends widen it
        ' while keeping earlier entries.
        ReDim Preserve CommandItemCollection.Item(c)
        CommandItemCollection.Item(c) = CurrentMyCommandItem


        CurrentMyCommandItem = InitializeMyCommandItem()
        c = c + 1
        h = h + 1
        CurrentMyCommandItem.Index = c
        CurrentMyCommandItem.DisplayName = "SA data size limit (MB)"
        CurrentMyCommandItem.Switch = "sadatasizelimit="
        CurrentMyCommandItem.InputControlType = InputControlTypeEnum.TextBox

        CurrentMyCommandItem.ConcatenateTextValueToPrevText = True
        CurrentMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        CurrentMyCommandItem.SyntaxPosition = h

        ReDim Preserve CommandItemCollection.Item(c)
        CommandItemCollection.Item(c) = CurrentMyCommandItem


        Dim newItemMyCommandItem As MyCommandItem
        newItemMyCommandItem = New MyCommandItem
        c = c + 1
        h = h + 1
        newItemMyCommandItem.Index = c
        newItemMyCommandItem.DisplayName = "Help"
        newItemMyCommandItem.Switch = "?"
        newItemMyCommandItem.ExecuteOnDBLClick = True
        newItemMyCommandItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        newItemMyCommandItem.IsHelpItem = True
        newItemMyCommandItem.SyntaxPosition = h


        ReDim Preserve CommandItemCollection.Item(c)
        CommandItemCollection.Item(c) = newItemMyCommandItem

        ' Count is derived from the last slot used, here 2 + 1 = 3.
        CommandItemCollection.Count = c + 1
        Return CommandItemCollection

    End Function

End Module
