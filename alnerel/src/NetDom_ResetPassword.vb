''' <summary>
''' Builds the ordered switch list for a command with a required /server: entry, and returns it as a
''' MyCommandItemCollection of five entries. The server entry is added before the With block, then
''' the shared domain user and password items are added and adjusted, followed by the
''' credential-prompt and help entries. Index and SyntaxPosition rise together, so Index equals the
''' array slot and SyntaxPosition is Index plus 3. Count is set last so it equals the array length.
''' </summary>
Module NetDom_ResetPassword
    '... <exclude_ResetPassword>
    Function InitializeNetDomResetPasswordData() As MyCommandItemCollection
        Dim myCommandItemCol As New MyCommandItemCollection

        'Initialize some of the properties
        With myCommandItemCol
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True '0 = False/1 = True
            .CurrentlySelectedItemIndex = -1
        End With

        'Note that these variables have to be declared here
        Dim MyCommandItem As New MyCommandItem
        Dim index As Integer = -1
        ' After the first increment these give Index 0 and SyntaxPosition 3.
        Dim syntaxPos As Integer = 2

        '1. ... <server_switch>
        MyCommandItem = InitializeMyCommandItem()

        index = index + 1
        syntaxPos = syntaxPos + 1

        ' Added outside the With block by naming myCommandItemCol directly, which has the same
        ' effect as the With form used below; this entry is required and carries the
        ' exclusive-list value "/ou:-".
        MyCommandItem.Index = index
        MyCommandItem.DisplayName = "Server"
        MyCommandItem.Switch = "/server:"
        MyCommandItem.ExclusiveList = "/ou:-"
        MyCommandItem.IsRequired = True
        MyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        MyCommandItem.ConcatenateTextValueToPrevText = True
        MyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        MyCommandItem.SyntaxPosition = syntaxPos

        ' ReDim Preserve keeps earlier entries while adding slot index; here the array goes from
        ' empty to one element.
        ReDim Preserve myCommandItemCol.Item(index)
        myCommandItemCol.Item(index) = MyCommandItem
        '... </server_switch>

        '2. ... <domain_user_switch>
        index = index + 1
        syntaxPos = syntaxPos + 1

        With myCommandItemCol
            ReDim Preserve .Item(index)
            .Item(index) = InitializeNetdomDomainUserSharedSwitchData()
            .Item(index).Index = index
            .Item(index).SyntaxPosition = syntaxPos
            ' Required is forced after the shared call, overriding the shared item's setting for
            ' this command.
            .Item(index).IsRequired = True

            '3. ... <domain_password_switch>
            index = index + 1
            syntaxPos = syntaxPos + 1

            ReDim Preserve .Item(index)
            .Item(index) = InitializeNetdomDomainPasswordSharedSwitchData()
            .Item(index).Index = index
            .Item(index).SyntaxPosition = syntaxPos
            ' DependencyPolicies, a string referring to /userD:, is attached only here, after the
            ' shared initializer, so other commands using the same shared item are unaffected.
            .Item(index).DependencyPolicies = "/userD:^13~24"

            '4. ... <securepasswordprompt_switch>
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

            '5. ... <axhelp_switches>
            Dim axhelpMyCommandItem As New MyCommandItem

            index = index + 1
            syntaxPos = syntaxPos + 1

            ' The help item starts from New rather than InitializeMyCommandItem, so unset fields
            ' keep the type's defaults.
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
            ' index ends at 4, so Count is 5.
            .Count = CollectionCount
        End With

        InitializeNetDomResetPasswordData = myCommandItemCol
    End Function
    '... </exclude_ResetPassword>
End Module
