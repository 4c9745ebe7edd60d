''' <summary>
''' Builds the parameter list for showing Netsh RemoteAccess WAN ports: one free-text device= field
''' and a Help entry, marked as the end of a branch. Items are appended with ReDim Preserve, and
''' Count is set from the last slot. The Show menu resets globalNextSyntaxPosition_ to 6 just before
''' calling this, and this call advances that global once and numbers its items from it.
''' </summary>
Module RemoteAccess_Show_WANPorts

    Public Function InitializeNetshRemoteAccessRemoteAccessShowWANPortsData() As MyCommandItemCollection
        Dim CommandItemCollection As New MyCommandItemCollection
        Dim CurrentMyCommandItem As MyCommandItem
        Dim c As Integer = -1

        CommandItemCollection.ExtractDataOfSelectedItemOnly = False
        CommandItemCollection.IsEndOfBranch = True


        CurrentMyCommandItem = New MyCommandItem
        CommandItemCollection.CurrentlySelectedItemIndex = -1
        ' Called from the Show menu with the global at 6, this raises it to 7; device name gets
        ' position 8 and Help 9.
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
        Dim h As Integer = globalNextSyntaxPosition_

        CurrentMyCommandItem = InitializeMyCommandItem()
        c = c + 1
        h = h + 1
        CurrentMyCommandItem.Index = c
        CurrentMyCommandItem.DisplayName = "device name"
        CurrentMyCommandItem.Switch = "device="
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

        ' c ends at 1, so Count is 2.
        CommandItemCollection.Count = c + 1
        Return CommandItemCollection

    End Function

End Module
