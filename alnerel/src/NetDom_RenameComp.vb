''' <summary>
''' Builds the ordered list of switch descriptors for a command that takes a required /newname:
''' value, and returns it as a MyCommandItemCollection of ten entries. Some entries come ready-made
''' from shared initializer functions, and the rest are filled in here starting from
''' InitializeMyCommandItem. Before each entry the counters index and syntaxPos both go up by one,
''' so every entry's Index equals its array slot and its SyntaxPosition is Index plus 3. The array
''' grows one slot at a time with ReDim Preserve, and Count is set once, after the last entry, to
''' match the array length.
''' </summary>
Module NetDom_RenameComp
    '... <exclude_RenameComp>
    Function InitializeNetDomRenameCompData() As MyCommandItemCollection
        Dim myCommandItemCol As New MyCommandItemCollection

        'Initialize some of the properties
        With myCommandItemCol
            ' The collection starts with nothing selected: -1 lies below every slot index assigned
            ' below, so it matches no entry.
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True '0 = False/1 = True
            .CurrentlySelectedItemIndex = -1
        End With

        'Note that these variables have to be declared here
        Dim MyCommandItem As New MyCommandItem
        ' Both counters are incremented before each use, so the first entry gets Index 0 and
        ' SyntaxPosition 3; the fourth entry, for example, gets Index 3 and SyntaxPosition 6.
        Dim index As Integer = -1
        Dim syntaxPos As Integer = 2


        '' This item also must be added since it is available from MOST commandline switches
        With myCommandItemCol
            '1. ... <server_switch>
            index = index + 1
            syntaxPos = syntaxPos + 1

            ' ReDim Preserve enlarges the array to index + 1 elements and keeps the entries
            ' already stored; without Preserve every earlier item would be cleared.
            ReDim Preserve .Item(index)
            .Item(index) = InitializeNetdomMachineSharedSwitchData()
            ' Index and SyntaxPosition are set after the shared initializer returns, replacing
            ' whatever it set, so the shared item follows this command's numbering.
            .Item(index).Index = index
            .Item(index).SyntaxPosition = syntaxPos

            '2. ... <newname_switch>
            MyCommandItem = InitializeMyCommandItem()

            index = index + 1
            syntaxPos = syntaxPos + 1

            ' This entry starts from the fresh item InitializeMyCommandItem returned, so none of
            ' the previous entry's settings carry over; the colon is part of Switch itself here.
            MyCommandItem.Index = index
            MyCommandItem.DisplayName = "New Name"
            MyCommandItem.Switch = "/newname:"
            MyCommandItem.IsRequired = True
            MyCommandItem.InputControlType = InputControlTypeEnum.TextBox
            MyCommandItem.AutoQuote = True
            MyCommandItem.ConcatenateTextValueToPrevText = True
            MyCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_

            MyCommandItem.SyntaxPosition = syntaxPos

            ReDim Preserve .Item(index)
            .Item(index) = MyCommandItem
            '... </newname_switch>


            '3. ... <domain_user_switch>
            index = index + 1
            syntaxPos = syntaxPos + 1

            ReDim Preserve .Item(index)
            .Item(index) = InitializeNetdomDomainUserSharedSwitchData()
            .Item(index).Index = index
            .Item(index).SyntaxPosition = syntaxPos

            '4. ... <domain_password_switch>
            index = index + 1
            syntaxPos = syntaxPos + 1

            ReDim Preserve .Item(index)
            .Item(index) = InitializeNetdomDomainPasswordSharedSwitchData()
            .Item(index).Index = index
            .Item(index).SyntaxPosition = syntaxPos

            '5. ... <machine_user_switch>
            index = index + 1
            syntaxPos = syntaxPos + 1

            ReDim Preserve .Item(index)
            .Item(index) = InitializeNetdomMachineUserSharedSwitchData()
            .Item(index).Index = index
            .Item(index).SyntaxPosition = syntaxPos

            '6. ... <machine_password_switch>
            index = index + 1
            syntaxPos = syntaxPos + 1

            ReDim Preserve .Item(index)
            .Item(index) = InitializeNetdomMachinePasswordSharedSwitchData()
            .Item(index).Index = index
            .Item(index).SyntaxPosition = syntaxPos

            '7. ... <force_switch>
            MyCommandItem = InitializeMyCommandItem()

            index = index + 1
            syntaxPos = syntaxPos + 1

            MyCommandItem.Index = index
            MyCommandItem.DisplayName = "Force"
            MyCommandItem.Switch = "/force"
            MyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
            MyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

            MyCommandItem.SyntaxPosition = syntaxPos

            ReDim Preserve .Item(index)
            .Item(index) = MyCommandItem
            '... </force_switch>
            '... </primary_item_section>


            '... <secondary_item_section>
            '8. ... <reboot_switch>
            MyCommandItem = InitializeMyCommandItem()

            index = index + 1
            syntaxPos = syntaxPos + 1

            MyCommandItem.Index = index
            MyCommandItem.DisplayName = "Re-Boot"
            MyCommandItem.Switch = "/reboot"
            ' Unlike /newname:, the colon sits in TextboxOnlySwitch rather than in Switch, so
            ' Switch alone stays the bare /reboot for this combined text-and-checkbox entry.
            MyCommandItem.TextboxOnlySwitch = ":"
            MyCommandItem.InputControlType = InputControlTypeEnum.TextAndCheckBox
            MyCommandItem.ConcatenateTextValueToPrevText = True
            MyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

            MyCommandItem.SyntaxPosition = syntaxPos

            ReDim Preserve .Item(index)
            .Item(index) = MyCommandItem
            '... </reboot_switch>

            '9. ... <securepasswordprompt_switch>
            MyCommandItem = InitializeMyCommandItem()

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

            '10. ... <axhelp_switches>
            Dim axhelpMyCommandItem As New MyCommandItem

            ' The help item is made with New rather than InitializeMyCommandItem, so any field not
            ' set below keeps the type's default value.
            index = index + 1
            syntaxPos = syntaxPos + 1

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
            ' index is 9 after the help entry, so Count becomes 10, the same as the number of
            ' slots ReDim Preserve created.
            .Count = CollectionCount
        End With

        InitializeNetDomRenameCompData = myCommandItemCol
    End Function
    '... </exclude_RenameComp>
End Module
