''' <summary>
''' Builds the ordered switch list for a command whose required entry is the shared domain item, and
''' returns it as a MyCommandItemCollection of seven entries. Shared switches come from the shared
''' initializer functions and are then renumbered and, where needed, adjusted for this command; the
''' /server: and credential-prompt entries are built here from InitializeMyCommandItem. Index and
''' SyntaxPosition advance together, so Index equals the array slot and SyntaxPosition is Index plus
''' 3. Count is set after the help entry, the last one added.
''' </summary>
Module NetDom_Reset
    '... <exclude_Netdom_reset>
    Function InitializeNetDomResetData() As MyCommandItemCollection
        Dim myCommandItemCol As New MyCommandItemCollection

        'Initialize some of the properties
        With myCommandItemCol
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True '0 = False/1 = True
            .CurrentlySelectedItemIndex = -1
        End With

        'Note that these variables have to be declared here
        Dim MyCommandItem As New MyCommandItem
        ' The first increment turns these into Index 0 and SyntaxPosition 3 for the first entry.
        Dim index As Integer = -1
        Dim syntaxPos As Integer = 2


        '' This item also must be added since it is available from MOST commandline switches
        With myCommandItemCol
            '1. ... <server_switch>
            index = index + 1
            syntaxPos = syntaxPos + 1

            ' ReDim Preserve grows the array by one slot while keeping earlier entries.
            ReDim Preserve .Item(index)
            .Item(index) = InitializeNetdomMachineSharedSwitchData()
            .Item(index).Index = index
            .Item(index).SyntaxPosition = syntaxPos

            '2. ... <domain_switch>
            index = index + 1
            syntaxPos = syntaxPos + 1

            ReDim Preserve .Item(index)
            .Item(index) = InitializeNetdomDomainSharedSwitchData()
            .Item(index).Index = index
            .Item(index).SyntaxPosition = syntaxPos
            ' IsRequired is set after the shared initializer returns, so the domain entry is
            ' required for this command whatever the initializer chose.
            .Item(index).IsRequired = True

            '3. ... <server_switch>
            MyCommandItem = InitializeMyCommandItem()

            index = index + 1
            syntaxPos = syntaxPos + 1

            ' A separate /server: entry, distinct from the shared item in slot 0; it is optional,
            ' uses the group 3 colour and has AutoQuote turned on.
            MyCommandItem.Index = index
            MyCommandItem.DisplayName = "Server"
            MyCommandItem.Switch = "/server:"
            MyCommandItem.InputControlType = InputControlTypeEnum.TextBox
            MyCommandItem.AutoQuote = True
            MyCommandItem.ConcatenateTextValueToPrevText = True
            MyCommandItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_

            MyCommandItem.SyntaxPosition = syntaxPos

            ReDim Preserve .Item(index)
            .Item(index) = MyCommandItem
            '... </server_switch>
            

            '4. ... <machine_user_switch>
            index = index + 1
            syntaxPos = syntaxPos + 1

            ReDim Preserve .Item(index)
            .Item(index) = InitializeNetdomMachineUserSharedSwitchData()
            ' Renumbered after the shared call so its Index matches slot 3.
            .Item(index).Index = index
            .Item(index).SyntaxPosition = syntaxPos

            '5. ... <machine_password_switch>
            index = index + 1
            syntaxPos = syntaxPos + 1

            ReDim Preserve .Item(index)
            .Item(index) = InitializeNetdomMachinePasswordSharedSwitchData()
            .Item(index).Index = index
            .Item(index).SyntaxPosition = syntaxPos

            '6. ... <securepasswordprompt_switch>
            MyCommandItem = InitializeMyCommandItem()

            'Index is incremental and therefore
            'shouldn't be hardcoded - instead incrementally increased
            index = index + 1
            syntaxPos = syntaxPos + 1

            MyCommandItem.Index = index
            MyCommandItem.DisplayName = "Use secure credentials popup"
            MyCommandItem.Switch = "/securepasswordprompt"
            MyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
            MyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

            MyCommandItem.SyntaxPosition = syntaxPos

            ReDim Preserve .Item(index)
            .Item(index) = MyCommandItem
            '... </securepasswordprompt_switch>

            '7. ... <axhelp_switches>
            Dim axhelpMyCommandItem As New MyCommandItem

            index = index + 1
            syntaxPos = syntaxPos + 1

            ' Built with New instead of InitializeMyCommandItem, so unset fields keep the type's
            ' defaults.
            axhelpMyCommandItem.Index = index
            axhelpMyCommandItem.DisplayName = "Help"
            axhelpMyCommandItem.Switch = "/?"
            axhelpMyCommandItem.ExecuteOnDBLClick = True
            axhelpMyCommandItem.PermanentBgColor = globalHelpItemBackgroundColoR_
            axhelpMyCommandItem.IsHelpItem = True
            axhelpMyCommandItem.SyntaxPosition = syntaxPos

            ReDim Preserve .Item(index)
            .Item(index) = axhelpMyCommandItem
            '... </axhelp_switches>

            Dim CollectionCount As Int32 = index + 1
            ' index ends at 6, so Count is 7, equal to the array length.
            .Count = CollectionCount
        End With

        InitializeNetDomResetData = myCommandItemCol
    End Function
    '... </exclude_Netdom_reset>
End Module
