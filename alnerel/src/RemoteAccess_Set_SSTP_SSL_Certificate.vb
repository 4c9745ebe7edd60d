''' <summary>
''' Builds the parameter list for the Netsh RemoteAccess SSTP-SSL certificate setting: free-text
''' name= and hash= fields and a trailing Help entry, ending its branch. Each item is appended with
''' ReDim Preserve and indexed by a counter starting at -1, and Count is taken from the final
''' counter. The shared globalNextSyntaxPosition_ is advanced once per call, and the items'
''' positions follow on from it, so the order in which initializers run changes the numbers.
''' </summary>
Module RemoteAccess_Set_SSTP_SSL_Certificate

    Public Function InitializeNetshRemoteAccessRemoteAccessSetSSTPSSLCertificateData() As MyCommandItemCollection
        Dim CommandItemCollection As New MyCommandItemCollection
        Dim CurrentMyCommandItem As MyCommandItem
        Dim c As Integer = -1

        CommandItemCollection.ExtractDataOfSelectedItemOnly = False
        CommandItemCollection.IsEndOfBranch = True


        CurrentMyCommandItem = New MyCommandItem
        CommandItemCollection.CurrentlySelectedItemIndex = -1
        ' Example: a global of 5 becomes 6; name gets position 7, hash 8 and Help 9.
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
        Dim h As Integer = globalNextSyntaxPosition_

        CurrentMyCommandItem = InitializeMyCommandItem()
        c = c + 1
        h = h + 1
        CurrentMyCommandItem.Index = c
        CurrentMyCommandItem.DisplayName = "name"
        CurrentMyCommandItem.Switch = "name="
        CurrentMyCommandItem.InputControlType = InputControlTypeEnum.TextBox

        CurrentMyCommandItem.ConcatenateTextValueToPrevText = True
        CurrentMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        CurrentMyCommandItem.SyntaxPosition = h

        ReDim Preserve CommandItemCollection.Item(c)
        CommandItemCollection.Item(c) = CurrentMyCommandItem


        CurrentMyCommandItem = InitializeMyCommandItem()
        c = c + 1
        h = h + 1
        CurrentMyCommandItem.Index = c
        CurrentMyCommandItem.DisplayName = "hash"
        CurrentMyCommandItem.Switch = "hash="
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


        ' Help goes in slot 2 after the two parameters, so it always comes last in this list.
        ReDim Preserve CommandItemCollection.Item(c)
        CommandItemCollection.Item(c) = newItemMyCommandItem

        ' c is the last filled slot, 2, so Count is 3.
        CommandItemCollection.Count = c + 1
        Return CommandItemCollection

    End Function

End Module
