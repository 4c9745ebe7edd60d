''' <summary>
''' Builds the field list for a command taking an interface name, a user in Domain\User form and a
''' password, each a required, auto-quoted text box, followed by a help entry switched by ?. Indexes
''' and syntax positions follow the same counter pattern as the other builders, so the shared syntax
''' counter moves by only one per call, however many items are added.
''' </summary>
Module RemoteAccess_DemandDial_Set_Credentials

    Public Function InitializeNetshRemoteAccessDemandDialSetCredentialsData() As MyCommandItemCollection
        Dim item As MyCommandItem
        Dim collection As MyCommandItemCollection
        collection.ExtractDataOfSelectedItemOnly = False
        collection.IsEndOfBranch = True
        collection.CurrentlySelectedItemIndex = -1
        item = New MyCommandItem
        Dim itemIndex As Int32 = -1
        globalNextSyntaxPosition_ += 1
        ' With the counter at 20 beforehand, it becomes 21, and the four items get syntax
        ' positions 22 to 25 and indexes 0 to 3.
        Dim syntaxPosition As Int32 = globalNextSyntaxPosition_

        item = InitializeMyCommandItem()
        itemIndex += 1
        syntaxPosition += 1
        item.Index = itemIndex
        item.DisplayName = "Interface Name"
        item.Switch = "name="
        ' Group 49 is also set on the interface-name item in the interface and security-options
        ' builders, but not on the name item of the name-and-number builder.
        item.SharedValuesGroupIndex = 49
        item.InputControlType = InputControlTypeEnum.TextBox
        item.IsRequired = True
        item.AutoQuote = True
        item.ConcatenateTextValueToPrevText = True
        item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item.SyntaxPosition = syntaxPosition
        ReDim Preserve collection.Item(itemIndex)
        collection.Item(itemIndex) = item

        item = InitializeMyCommandItem()
        itemIndex += 1
        syntaxPosition += 1
        item.Index = itemIndex
        item.DisplayName = "User (Domain\User Name)"
        item.Switch = "user="
        item.InputControlType = InputControlTypeEnum.TextBox
        item.IsRequired = True
        item.AutoQuote = True
        item.ConcatenateTextValueToPrevText = True
        item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item.SyntaxPosition = syntaxPosition
        ReDim Preserve collection.Item(itemIndex)
        collection.Item(itemIndex) = item

        item = InitializeMyCommandItem()
        itemIndex += 1
        syntaxPosition += 1
        item.Index = itemIndex
        item.DisplayName = "Password"
        item.Switch = "password="
        ' Among the builders shown, this password item is the only one that sets IsPassword.
        item.IsPassword = True
        item.InputControlType = InputControlTypeEnum.TextBox
        item.IsRequired = True
        item.AutoQuote = True
        item.ConcatenateTextValueToPrevText = True
        item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item.SyntaxPosition = syntaxPosition
        ReDim Preserve collection.Item(itemIndex)
        collection.Item(itemIndex) = item

        Dim helpItem As MyCommandItem
        ' The help entry is made with New rather than InitializeMyCommandItem, so none of that
        ' helper's assignments apply and it carries only the fields set below.
        helpItem = New MyCommandItem
        itemIndex += 1
        syntaxPosition += 1
        helpItem.Index = itemIndex
        helpItem.DisplayName = "Help"
        helpItem.Switch = "?"
        helpItem.ExecuteOnDBLClick = True
        helpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        helpItem.IsHelpItem = True
        helpItem.SyntaxPosition = syntaxPosition
        ReDim Preserve collection.Item(itemIndex)
        collection.Item(itemIndex) = helpItem

        collection.Count = itemIndex + 1
        Return collection
    End Function

End Module
