''' <summary>
''' Builds the option list for removing a namespace. It is a leaf MyCommandItemCollection of six
''' items: progress and verbose checkboxes, a required quoted namespace name, an optional server
''' name, a force checkbox and a help item. InitializeWdsUtilRemoveData resets the shared
''' globalNextSyntaxPosition_ counter to its own value and then calls this function. The function
''' bumps that counter by one and numbers its items from a local copy, so the shared counter moves
''' by exactly one however many items are added. Items are appended one at a time by growing j.Item
''' with ReDim Preserve, and Count is then set from the final index.
''' </summary>
Module WdsUtil_Remove_Namespace
    Public Function InitializeWdsUtilRemoveNamespaceData() As MyCommandItemCollection
        Dim j As New MyCommandItemCollection
        ' False because this is the leaf whose own items supply the options, unlike the parent
        ' menus above it that set True to pass on only the chosen subcommand.
        j.ExtractDataOfSelectedItemOnly = False
        j.IsEndOfBranch = True
        j.CurrentlySelectedItemIndex = -1

        Dim mySubItem As New MyCommandItem
        Dim index As Integer = -1
        ' Worked example: if the counter holds 10 on entry, it becomes 11 and the local copy
        ' starts at 11. The namespace item then gets 14, server 15, force 16 and help 17, while
        ' the shared counter stays at 11.
        globalNextSyntaxPosition_ += 1
        Dim globalNextSyntaxPosition As Integer = globalNextSyntaxPosition_

        'wdsutil /Remove-Namespace  
        '[/Progress]
        '[/Verbose]
        '/Namespace:<NamespaceName>
        '[/Server:<ServerName>] 
        '[/Force

#Region "..................display progress status............./progress"
        mySubItem = InitializeMyCommandItem()
        index += 1
        globalNextSyntaxPosition += 1
        mySubItem.Index = index
        mySubItem.DisplayName = "Display progress status"
        mySubItem.Switch = "/progress"
        mySubItem.SharedValuesGroupIndex = 65
        mySubItem.InputControlType = InputControlTypeEnum.CheckBox
        mySubItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        ' A fixed position of 2 is used instead of the local counter. The counter is still
        ' advanced, so later items keep their numbering; the verbose item below does the same with
        ' 3.
        mySubItem.SyntaxPosition = 2
        ReDim Preserve j.Item(index)
        j.Item(index) = mySubItem

#End Region
#Region ".................display verbose output...............[/Verbose]"
        mySubItem = InitializeMyCommandItem()
        index += 1
        globalNextSyntaxPosition += 1
        mySubItem.Index = index
        mySubItem.DisplayName = "Display verbose output"
        mySubItem.Switch = "/verbose"
        ' Group indexes 65, 66 and 67 go to the progress, verbose and server items, and the
        ' replace-image builders below use the same values for the same switches.
        mySubItem.SharedValuesGroupIndex = 66
        mySubItem.InputControlType = InputControlTypeEnum.CheckBox
        mySubItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        mySubItem.SyntaxPosition = 3
        ReDim Preserve j.Item(index)
        j.Item(index) = mySubItem

#End Region

#Region ".................Namespace name...............[/Namespace:<NamespaceName>]"
        mySubItem = InitializeMyCommandItem()
        index += 1
        globalNextSyntaxPosition += 1
        mySubItem.Index = index
        mySubItem.DisplayName = "Namespace name"
        mySubItem.Switch = "/namespace:"
        mySubItem.InputControlType = InputControlTypeEnum.TextBox
        ' This is the only item here flagged as required; the switch ends in a colon to match the
        ' /Namespace:<NamespaceName> form.
        mySubItem.IsRequired = True
        mySubItem.AutoQuote = True
        mySubItem.ConcatenateTextValueToPrevText = True
        mySubItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        mySubItem.SyntaxPosition = globalNextSyntaxPosition
        ReDim Preserve j.Item(index)
        j.Item(index) = mySubItem

#End Region

#Region ".................server name...............[/Server:<ServerName>]"
        mySubItem = InitializeMyCommandItem()
        index += 1
        globalNextSyntaxPosition += 1
        mySubItem.Index = index
        mySubItem.DisplayName = "server name"
        mySubItem.Switch = "/server:"
        mySubItem.SharedValuesGroupIndex = 67
        mySubItem.InputControlType = InputControlTypeEnum.TextBox
        mySubItem.AutoQuote = True
        mySubItem.ConcatenateTextValueToPrevText = True
        mySubItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        mySubItem.SyntaxPosition = globalNextSyntaxPosition
        ReDim Preserve j.Item(index)
        j.Item(index) = mySubItem

#End Region


#Region ".................Remove immediately and terminate all clients...............[/Force]"
        mySubItem = InitializeMyCommandItem()
        index += 1
        globalNextSyntaxPosition += 1
        mySubItem.Index = index
        mySubItem.DisplayName = "Remove immediately and terminate all clients"
        mySubItem.Switch = "/force"
        mySubItem.InputControlType = InputControlTypeEnum.CheckBox
        mySubItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        mySubItem.SyntaxPosition = globalNextSyntaxPosition
        ReDim Preserve j.Item(index)
        j.Item(index) = mySubItem

#End Region

        ' The help item is built with New rather than InitializeMyCommandItem, and it sets no
        ' input control type.
        Dim newItem As New MyCommandItem

#Region " Help  "
        index += 1 : globalNextSyntaxPosition += 1
        newItem.Index = index
        newItem.DisplayName = "Help"
        newItem.Switch = "/?"
        newItem.ExecuteOnDBLClick = True
        newItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        newItem.IsHelpItem = True 'marks this item to avoid being added to the "command to be executed" string
        newItem.SyntaxPosition = globalNextSyntaxPosition
        ReDim Preserve j.Item(index)
        j.Item(index) = newItem
#End Region


        ' Indexes ran from 0 to 5, so Count is 6, matching the length of j.Item after the last
        ' ReDim Preserve.
        j.Count = index + 1

        Return j
    End Function
End Module
