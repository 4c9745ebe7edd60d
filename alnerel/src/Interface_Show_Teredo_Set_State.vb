''' <summary>
''' Builds the parameter list for the Teredo state command as a terminal collection: six parameter
''' items in the order the header comment shows, followed by a Help item. Each item is filled in and
''' then appended by growing the array with ReDim Preserve. The counter i gives both the array slot
''' and the item's Index, and syntaxpos gives each item its own SyntaxPosition. Choice lists are
''' filled through IncrementComboIndex, and its first call must come before the slots it hands out.
''' The State item in Interface_Teredo_Set reaches this collection.
''' </summary>
Module Interface_Show_Teredo_Set_State
    '==============================================================================================================================================
    'netsh interface teredo set state type=<method> servername=<servername> 
    'refreshinterval=<refreshinterval> clientport=<port> servervirtualip=<IPv6address> 
    'supernode=<supernodeinfo>
    '==============================================================================================================================================
    Public Function InitializeNetshInterfaceTeredoSetStateData() As MyCommandItemCollection
        Dim m As New MyCommandItemCollection
        ' This collection sets ExtractDataOfSelectedItemOnly to False and IsEndOfBranch to True.
        ' The menu builders in the other files set the first to True and leave the second unset.
        m.ExtractDataOfSelectedItemOnly = False
        m.IsEndOfBranch = True          ' this is a terminal command item
        m.CurrentlySelectedItemIndex = -1                 ' no preselected default
        ' the above statement is essential otherwise one of the first items willl be selected by default when one goes to its parent

        Dim mm As MyCommandItem
        ' i starts at -1 and is raised before each item is stored, so the first item lands in slot
        ' 0 and i always names the last filled slot.
        Dim i As Integer = -1
        With m
            ' syntaxpos is raised before each item, so Type gets 7, servername 8, refreshinterval
            ' 9, clientport 10, servervirtualip 11, supernode 12 and Help 13.
            Dim syntaxpos As Integer = 6
            mm = InitializeMyCommandItem()
            i += 1
            syntaxpos += 1

            mm.DisplayName = "Type"
            mm.Switch = "type="
            mm.Index = i
            mm.InputControlType = InputControlTypeEnum.ComboBox
            ' An upper bound of 3 gives four slots, which matches Count = 4 and the four choices:
            ' default, disabled, client and enterpriseclient.
            mm.ComboBoxItems.Item = New MyComboBoxItemStruct(3) {}
            mm.ComboBoxItems.Count = 4
            ' IncrementComboIndex decides which slot each line below writes. That makes this
            ' (True, True) call and the order of the lines after it depend on each other: moving
            ' or dropping a line changes the slots that later lines fill.
            Call IncrementComboIndex(True, True)
            mm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Default"
            mm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "default"
            mm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Disable the Teredo service."
            mm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "disabled"
            mm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Enable the Teredo client."
            mm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "client"
            mm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Skip managed network detection."
            mm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "enterpriseclient"
            mm.ConcatenateTextValueToPrevText = True
            mm.SyntaxPosition = syntaxpos
            mm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' ReDim Preserve grows the array to i + 1 slots and keeps the items already stored, so
            ' the array length follows i without being sized in advance.
            ReDim Preserve .Item(i)
            .Item(i) = mm

            mm = InitializeMyCommandItem()
            i += 1
            syntaxpos += 1
            mm.DisplayName = "Server name (Host name/IPv4 Address)"
            mm.Switch = "servername="
            mm.Index = i
            ' This item uses TextAndComboBox, and its list has one slot (upper bound 0, Count = 1)
            ' holding only the default choice. If choices are added, the array bound and Count
            ' must change together; servervirtualip and supernode follow the same pattern.
            mm.InputControlType = InputControlTypeEnum.TextAndComboBox
            mm.ComboBoxItems.Item = New MyComboBoxItemStruct(0) {}
            mm.ComboBoxItems.Count = 1
            Call IncrementComboIndex(True, True)
            mm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Default"
            mm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "default"
            mm.ConcatenateTextValueToPrevText = True
            mm.SyntaxPosition = syntaxpos
            mm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ReDim Preserve .Item(i)
            .Item(i) = mm

            mm = InitializeMyCommandItem()
            i += 1
            syntaxpos += 1
            mm.DisplayName = "Client Refresh Interval"
            mm.Switch = "refreshinterval="
            mm.Index = i
            ' The refresh interval and client port items are plain TextBox items with no choice
            ' list, so they need no combo array and no IncrementComboIndex calls.
            mm.InputControlType = InputControlTypeEnum.TextBox
            mm.ConcatenateTextValueToPrevText = True
            mm.SyntaxPosition = syntaxpos
            mm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ReDim Preserve .Item(i)
            .Item(i) = mm

            mm = InitializeMyCommandItem()
            i += 1
            syntaxpos += 1
            mm.DisplayName = "Client UDP Port"
            mm.Switch = "clientport="
            mm.Index = i
            mm.InputControlType = InputControlTypeEnum.TextBox
            mm.ConcatenateTextValueToPrevText = True
            mm.SyntaxPosition = syntaxpos
            mm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ReDim Preserve .Item(i)
            .Item(i) = mm

            mm = InitializeMyCommandItem()
            i += 1
            syntaxpos += 1
            mm.DisplayName = "server virtual IP"
            mm.Switch = "servervirtualip="
            mm.Index = i
            mm.InputControlType = InputControlTypeEnum.TextAndComboBox
            mm.ComboBoxItems.Item = New MyComboBoxItemStruct(0) {}
            mm.ComboBoxItems.Count = 1
            Call IncrementComboIndex(True, True)
            mm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Default"
            mm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "default"
            mm.ConcatenateTextValueToPrevText = True
            mm.SyntaxPosition = syntaxpos
            mm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ReDim Preserve .Item(i)
            .Item(i) = mm

            mm = InitializeMyCommandItem()
            i += 1
            syntaxpos += 1
            mm.DisplayName = "Super Node (Host name/IPv4 Address)"
            mm.Switch = "supernode="
            mm.Index = i
            mm.InputControlType = InputControlTypeEnum.TextAndComboBox
            mm.ComboBoxItems.Item = New MyComboBoxItemStruct(0) {}
            mm.ComboBoxItems.Count = 1
            Call IncrementComboIndex(True, True)
            mm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Default"
            mm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "default"
            mm.ConcatenateTextValueToPrevText = True
            mm.SyntaxPosition = syntaxpos
            mm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ReDim Preserve .Item(i)
            .Item(i) = mm

            ' Help is built with New rather than InitializeMyCommandItem and is marked as the help
            ' item. It takes the next index (6) and syntax position (13).
            Dim cmd_Help As New MyCommandItem
            i += 1
            syntaxpos += 1
            cmd_Help.Index = i
            cmd_Help.DisplayName = "Help"
            cmd_Help.Switch = "?"
            cmd_Help.ExecuteOnDBLClick = True
            cmd_Help.PermanentBgColor = globalHelpItemBackgroundColoR_
            cmd_Help.IsHelpItem = True
            cmd_Help.SyntaxPosition = syntaxpos
            ReDim Preserve .Item(i)
            .Item(i) = cmd_Help

            '   LAUNCH BUTTON >> this is not necessary when the ExtractDataOfSelectedItemOnly = False;
            .Count = i + 1
        End With
        ' At this point i is 6, so Count was set to 7, which matches the seven array slots.
        Return m
    End Function

End Module
