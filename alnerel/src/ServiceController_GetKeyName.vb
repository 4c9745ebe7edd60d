''' <summary>
''' Builds the list of input entries for a service controller command that takes a server name, a
''' service display name and a buffer size, followed by a help entry. Each entry gets a display
''' index counting up from 0 and a syntax position read from the shared globalNextSyntaxPosition_
''' counter, so the positions depend on which commands were built earlier. The filled collection is
''' returned to the caller.
''' </summary>
Module ServiceController_GetKeyName

     ''' <summary>
     ''' Creates a new collection on each call, so calling it again also moves the shared counter
     ''' again.
     ''' </summary>
     Function InitializeServiceControllerGetKeyNameData() As MyCommandItemCollection
        Dim aCommand As New MyCommandItemCollection, Scratch As New MyCommandItem
        Dim lDispIndex As Integer = -1, lSyntaxPosition As Integer
        aCommand.ExtractDataOfSelectedItemOnly = False
        aCommand.IsEndOfBranch = True
        ' -1 means no entry is selected yet; 0 would point at the server name entry.
        aCommand.CurrentlySelectedItemIndex = -1

        ' Takes two off the shared position counter and leaves it lowered, so building this
        ' command twice ends with the counter four lower than before.
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ - 2

        lSyntaxPosition = globalNextSyntaxPosition_

        ' servername
        Scratch = InitializeMyCommandItem()
        ' lDispIndex starts at -1, so this first increment gives the server name index 0, the same
        ' as the array slot it is stored in.
        lDispIndex = lDispIndex + 1
        lSyntaxPosition = lSyntaxPosition + 1
        Scratch.Index = lDispIndex
        Scratch.DisplayName = "Server Name"
        Scratch.SharedValuesGroupIndex = 57
        Scratch.InputControlType = InputControlTypeEnum.TextBox
        Scratch.AutoQuote = True
        Scratch.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        Scratch.SyntaxPosition = lSyntaxPosition
        ' ReDim Preserve grows the array by one slot and keeps the entries already stored; each
        ' later entry repeats this step.
        ReDim Preserve aCommand.Item(lDispIndex)
        aCommand.Item(lDispIndex) = Scratch

        ' name of service
        lSyntaxPosition = lSyntaxPosition + 1
        Scratch = InitializeMyCommandItem()
        lDispIndex = lDispIndex + 1
        ' Together with the increment above, this skips one position: with the counter at 10 it
        ' drops to 8, the server name gets 9 and this entry gets 11.
        lSyntaxPosition = lSyntaxPosition + 1
        Scratch.Index = lDispIndex
        Scratch.DisplayName = "service display name"
        ' Uses the same group 58 as the service name field in the other service controller
        ' commands shown here.
        Scratch.SharedValuesGroupIndex = 58
        Scratch.InputControlType = InputControlTypeEnum.TextBox
        Scratch.IsRequired = True
        Scratch.AutoQuote = True
        Scratch.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Scratch.SyntaxPosition = lSyntaxPosition
        ReDim Preserve aCommand.Item(lDispIndex)
        aCommand.Item(lDispIndex) = Scratch

        ' buffer size
        Scratch = InitializeMyCommandItem()
        lDispIndex = lDispIndex + 1
        lSyntaxPosition = lSyntaxPosition + 1
        Scratch.Index = lDispIndex
        Scratch.DisplayName = "buffer Size (Bytes)"
        ' This entry is not marked IsRequired, unlike the display name, so the buffer size may be
        ' left empty.
        Scratch.InputControlType = InputControlTypeEnum.TextBox
        Scratch.AutoQuote = True
        Scratch.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Scratch.SyntaxPosition = lSyntaxPosition
        ReDim Preserve aCommand.Item(lDispIndex)
        aCommand.Item(lDispIndex) = Scratch

        ' ADD the help item
        Dim aRec As New MyCommandItem
        lDispIndex = lDispIndex + 1
        lSyntaxPosition = lSyntaxPosition + 1
        ' The help entry is made with New MyCommandItem rather than InitializeMyCommandItem, and
        ' it sets no input control type or AutoQuote.
        aRec.Index = lDispIndex
        aRec.DisplayName = "Help"
        aRec.ExecuteOnDBLClick = True
        aRec.PermanentBgColor = globalHelpItemBackgroundColoR_
        aRec.IsHelpItem = True
        aRec.SyntaxPosition = lSyntaxPosition
        ReDim Preserve aCommand.Item(lDispIndex)
        aCommand.Item(lDispIndex) = aRec

        ' Four entries leave lDispIndex at 3 and Count at 4.
        aCommand.Count = lDispIndex + 1
        InitializeServiceControllerGetKeyNameData = aCommand
    End Function

End Module
