''' <summary>
''' Builds the input items for a time display command: one free-text time value, then home server,
''' credential and retry options, and a Help item. It follows the same steps as the other modules
''' here: a running index from -1, InitializeMyCommandItem for each data item, ReDim Preserve to add
''' it, syntax positions counted up from globalNextSyntaxPosition_, and Count set last.
''' </summary>
Module RepAdmin_Show_Time
    Public Function InitializeRepAdminShowTimeData() As MyCommandItemCollection
        Dim ReturnCmd As MyCommandItem
        Dim cmdCollection As MyCommandItemCollection, cmdItem As MyCommandItem
        Dim i As Integer, MySyntaxId As Integer

        cmdCollection = New MyCommandItemCollection
        With cmdCollection
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 means no item is selected, since the first index is 0.
            .CurrentlySelectedItemIndex = -1
        End With

        cmdItem = New MyCommandItem

        ' The first increment turns -1 into index 0.
        i = -1
        ' With a base of N, "DS time value" is N + 1 and Retry is N + 5.
        MySyntaxId = globalNextSyntaxPosition_

        cmdItem = InitializeMyCommandItem()
        i = i + 1
        MySyntaxId = MySyntaxId + 1
        With cmdItem
            .Index = i
            ' The first item has no Switch, no DependencyPolicies and no combo list, and it is not
            ' marked required.
            .DisplayName = "DS time value"

            .InputControlType = InputControlTypeEnum.TextBox

            .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            .SyntaxPosition = MySyntaxId
        End With
        ' Keeps earlier items while adding slot i; the assignment below relies on it.
        ReDim Preserve cmdCollection.Item(i)
        cmdCollection.Item(i) = cmdItem

        cmdItem = InitializeMyCommandItem()
        i = i + 1
        MySyntaxId = MySyntaxId + 1
        With cmdItem
            .Index = i
            .DisplayName = "Home server DNS name"
            .Switch = "/homeserver:"
            .InputControlType = InputControlTypeEnum.TextAndCheckBox
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = MySyntaxId
        End With
        ReDim Preserve cmdCollection.Item(i)
        cmdCollection.Item(i) = cmdItem

        cmdItem = InitializeMyCommandItem()
        i = i + 1
        MySyntaxId = MySyntaxId + 1
        With cmdItem
            .Index = i
            .DisplayName = "Domain\User"
            .Switch = "/u:"
            .AutoQuote = True
            ' Same shared-values indexes as the credential items in the other modules.
            .SharedValuesGroupIndex = 5
            .ConcatenateTextValueToPrevText = True
            .InputControlType = InputControlTypeEnum.TextBox
            .BrowseDialogType = BrowseDialogTypeStruct.Users
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = MySyntaxId
        End With
        ReDim Preserve cmdCollection.Item(i)
        cmdCollection.Item(i) = cmdItem

        cmdItem = InitializeMyCommandItem()
        i = i + 1
        MySyntaxId = MySyntaxId + 1
        With cmdItem
            .Index = i
            .DisplayName = "User's password"
            ' Tied to the "/u:" switch of the previous item.
            .DependencyPolicies = "/u:^1~2"
            .Switch = "/pw:"
            .SharedValuesGroupIndex = 6
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .InputControlType = InputControlTypeEnum.TextBox
            .IsPassword = True
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = MySyntaxId
        End With
        ReDim Preserve cmdCollection.Item(i)
        cmdCollection.Item(i) = cmdItem

        cmdItem = InitializeMyCommandItem()
        i = i + 1
        MySyntaxId = MySyntaxId + 1
        With cmdItem
            .Index = i
            .DisplayName = "Retry failed DC binding"
            .Switch = "/retry"
            .InputControlType = InputControlTypeEnum.CheckBox
            .SharedValuesGroupIndex = 74
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = MySyntaxId
        End With
        ReDim Preserve cmdCollection.Item(i)
        cmdCollection.Item(i) = cmdItem

        ' Built with New rather than InitializeMyCommandItem, so it does not get that helper's
        ' settings.
        ReturnCmd = New MyCommandItem
        i = i + 1
        MySyntaxId = MySyntaxId + 1

        With ReturnCmd
            .Index = i
            .DisplayName = "Help"

            .Switch = "/help:showtime"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            ' The Help item takes the base position N itself, not N + 6.
            .SyntaxPosition = globalNextSyntaxPosition_
        End With
        ReDim Preserve cmdCollection.Item(i)
        cmdCollection.Item(i) = ReturnCmd

        ' Six items, indexes 0 to 5, so Count is 6.
        cmdCollection.Count = i + 1
        InitializeRepAdminShowTimeData = cmdCollection
    End Function
End Module
