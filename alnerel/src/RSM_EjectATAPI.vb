''' <summary>
''' Builds and returns a two-entry MyCommandItemCollection for an ATAPI changer eject command: one
''' required text row for the changer number and a trailing help entry, stored and counted the same
''' way as in the other builders here.
''' </summary>
Module RSM_EjectATAPI
    Public Function InitializeRSMEjectATAPIData() As MyCommandItemCollection

        Dim localCommandItemCollection As New MyCommandItemCollection

        localCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        localCommandItemCollection.IsEndOfBranch = True
        localCommandItemCollection.CurrentlySelectedItemIndex = -1

        Dim localMyCommandItem As New MyCommandItem
        Dim localCounter As Integer = -1

        Dim localSyntaxPosition As Integer = 2

        localMyCommandItem = InitializeMyCommandItem()

        localCounter += 1
        localSyntaxPosition += 1

        localMyCommandItem.Index = localCounter
        localMyCommandItem.DisplayName = "ATAPI Changer Number"
        localMyCommandItem.Switch = "/n"
        ' IsRequired is the only constraint on this row; no exclusivity or dependency fields are
        ' set.
        localMyCommandItem.IsRequired = True
        localMyCommandItem.InputControlType = InputControlTypeEnum.TextBox 'text
        localMyCommandItem.ConcatenateTextValueToPrevText = True
        localMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        localMyCommandItem.SyntaxPosition = localSyntaxPosition

        ReDim Preserve localCommandItemCollection.Item(localCounter)
        localCommandItemCollection.Item(localCounter) = localMyCommandItem


        Dim myHelpRSMCommandItem As New MyCommandItem

        localCounter += 1
        localSyntaxPosition += 1

        myHelpRSMCommandItem.Index = localCounter
        myHelpRSMCommandItem.DisplayName = "Help"
        myHelpRSMCommandItem.Switch = "/?"
        myHelpRSMCommandItem.ExecuteOnDBLClick = True
        myHelpRSMCommandItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        myHelpRSMCommandItem.IsHelpItem = True
        myHelpRSMCommandItem.SyntaxPosition = localSyntaxPosition

        ReDim Preserve localCommandItemCollection.Item(localCounter)
        localCommandItemCollection.Item(localCounter) = myHelpRSMCommandItem


        ' Two entries leave localCounter at 1, so Count is 2; syntax positions are 3 for the
        ' changer number and 4 for help.
        localCommandItemCollection.Count = localCounter + 1


        Return localCommandItemCollection
    End Function

End Module
