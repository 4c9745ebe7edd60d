''' <summary>
''' Builds the whole set of command items for the certreq command line and returns them as one
''' collection. InitializeCertreqData starts with an empty collection. For each item it takes a
''' fresh item, from InitializeMyCommandItem for all but the help entry. It numbers the item, fills
''' in its label, switch, input control, colour group and linked operations, and appends it by
''' growing the Item array by one. A local index and a syntax position seeded from the shared
''' globalNextSyntaxPosition_ advance together per item. Block order fixes both array order and
''' positions, and Count is set only after the last append.
''' </summary>
Module Certreq
    ''' <summary>
    ''' Returns a new collection of 29 items, indices 0 to 28, and raises the shared
    ''' globalNextSyntaxPosition_ by exactly one per call, not once per item.
    ''' </summary>
    Function InitializeCertreqData() As alnerel.MyCommandItemCollection
        Dim SyntaxItems As New MyCommandItemCollection
        With SyntaxItems
            ' Collection-level settings: data is not limited to the selected item, the collection
            ' ends its branch, and the selection starts at -1, an index no item has since item
            ' indices start at 0.
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            ' Placeholder only; every block below assigns a new item to this variable before
            ' touching it.
            Dim MyEmptyCmdItem As New MyCommandItem
            ' Starts at -1 so the first block's increment yields index 0; after each block it
            ' equals the last filled slot of Item.
            Dim SyntaxItemIndex As Integer = -1
            ' The shared counter is raised once and then copied, and only the local copy advances
            ' per item: with a global value of 5 the global becomes 6 and the 29 items get
            ' positions 7 through 35.
            globalNextSyntaxPosition_ += 1
            Dim SyntaxPosition As Integer = globalNextSyntaxPosition_
            ' STRING WITH COMBO
            MyEmptyCmdItem = InitializeMyCommandItem()
            ' Each block bumps both counters before filling the item, so Index and SyntaxPosition
            ' hold the new values inside the With.
            SyntaxItemIndex += 1
            SyntaxPosition += 1
            With MyEmptyCmdItem
                .Index = SyntaxItemIndex
                .DisplayName = "operation"
                ' Set on this item only; it has no Switch, and its combo value (such as -submit)
                ' is itself the switch text.
                .ForceTextValueColorToSwitchColor = True
                .InputControlType = InputControlTypeEnum.ComboBox
                ' Only two items set IncludeInHelpSyntax: this operation combo and -v.
                .IncludeInHelpSyntax = True
                .AutoQuote = True
                ' Keep this call with both flags True ahead of the entries; each SetComboBoxData
                ' call then gets its index from a call with both flags False made as its own
                ' argument.
                IncrementComboIndex(True, True)
                ' Each entry pairs a description with the operation value; the DependencyPolicies
                ' entries further down name these same values (-submit, -retrieve, -new, -accept,
                ' -policy, -sign).
                SetComboBoxData(.ComboBoxItems, "Submit a request to a Certification Authority", "-submit", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, "Retrieve a response to a previous request from a Certification Authority", "-retrieve", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, "Create a new request", "-new", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, "Accept and install a response to a previous new request", "-accept", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, "Construct cross cert/qualified subordination request from existing CA cert/request", "-policy", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, "Sign certificate request with enrollment agent/qualified subordination signing cert", "-sign", IncrementComboIndex(False, False))
                ' Colour groups split the list: group 1 for the operation and the trailing -v, -f
                ' and -q, group 3 for the options up to -hash, group 5 for the file and ID items.
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = SyntaxPosition
            End With
            ' Grow Item by one while keeping existing entries, before writing the new slot;
            ' without the ReDim the assignment would index past the end of the array.
            ReDim Preserve .Item(SyntaxItemIndex)
            .Item(SyntaxItemIndex) = MyEmptyCmdItem

            ' STRING
            MyEmptyCmdItem = InitializeMyCommandItem()
            SyntaxItemIndex += 1
            SyntaxPosition += 1
            With MyEmptyCmdItem
                .Index = SyntaxItemIndex
                .DisplayName = "Attribute String ( Names and Values)"
                .Switch = "-attrib"
                ' A comma-separated list; each entry starts with an operation value from the
                ' combo, followed by numbers split by ^ and ~. This item is tied to -submit, -new
                ' and -policy.
                .DependencyPolicies = "-submit^14~24,-new^14~24,-policy^14~24"
                .InputControlType = InputControlTypeEnum.TextBox
                ' AutoQuote is set on the combo and on every TextBox item, and on no CheckBox or
                ' the help item.
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                .SyntaxPosition = SyntaxPosition
            End With
            ReDim Preserve .Item(SyntaxItemIndex)
            .Item(SyntaxItemIndex) = MyEmptyCmdItem

            ' BOOLEAN
            MyEmptyCmdItem = InitializeMyCommandItem()
            SyntaxItemIndex += 1
            SyntaxPosition += 1
            With MyEmptyCmdItem
                .Index = SyntaxItemIndex
                .DisplayName = "Output files in binary"
                .Switch = "-binary"
                ' Tied to five of the six combo operations; only -accept is left out.
                .DependencyPolicies = "-submit^14~24,-new^14~24,-retrieve^14~24,-policy^14~24,-sign^14~24"
                ' CheckBox items carry a switch and no value; none of them sets AutoQuote, a
                ' browse dialog or a file filter.
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                .SyntaxPosition = SyntaxPosition
            End With
            ReDim Preserve .Item(SyntaxItemIndex)
            .Item(SyntaxItemIndex) = MyEmptyCmdItem

            ' STRING 
            MyEmptyCmdItem = InitializeMyCommandItem()
            SyntaxItemIndex += 1
            SyntaxPosition += 1
            With MyEmptyCmdItem
                .Index = SyntaxItemIndex
                .DisplayName = "signing certificate ID"
                .Switch = "-cert"
                .DependencyPolicies = "-new^14~24,-policy^14~24,-sign^14~24"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                .SyntaxPosition = SyntaxPosition
            End With
            ReDim Preserve .Item(SyntaxItemIndex)
            .Item(SyntaxItemIndex) = MyEmptyCmdItem

            ' STRING 
            MyEmptyCmdItem = InitializeMyCommandItem()
            SyntaxItemIndex += 1
            SyntaxPosition += 1
            With MyEmptyCmdItem
                .Index = SyntaxItemIndex
                .DisplayName = "Configuration String (Server\Certification Authority)"
                .Switch = "-config"
                .DependencyPolicies = "-submit^14~24,-new^14~24,-retrieve^14~24"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                .SyntaxPosition = SyntaxPosition
            End With
            ReDim Preserve .Item(SyntaxItemIndex)
            .Item(SyntaxItemIndex) = MyEmptyCmdItem

            ' BOOLEAN
            MyEmptyCmdItem = InitializeMyCommandItem()
            SyntaxItemIndex += 1
            SyntaxPosition += 1
            With MyEmptyCmdItem
                .Index = SyntaxItemIndex
                .DisplayName = "Include CRLs in CertChainFileOut/RequestFileOut"
                .Switch = "-crl"
                .DependencyPolicies = "-submit^14~24,-sign^14~24,-retrieve^14~24"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                .SyntaxPosition = SyntaxPosition
            End With
            ReDim Preserve .Item(SyntaxItemIndex)
            .Item(SyntaxItemIndex) = MyEmptyCmdItem

            ' BOOLEAN
            MyEmptyCmdItem = InitializeMyCommandItem()
            SyntaxItemIndex += 1
            SyntaxPosition += 1
            With MyEmptyCmdItem
                .Index = SyntaxItemIndex
                .DisplayName = "Use RPC instead of DCOM server connection"
                .Switch = "-rpc"
                ' -rpc and -adminforcemachine list the same two operations, -submit and -retrieve.
                .DependencyPolicies = "-submit^14~24,-retrieve^14~24"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                .SyntaxPosition = SyntaxPosition
            End With
            ReDim Preserve .Item(SyntaxItemIndex)
            .Item(SyntaxItemIndex) = MyEmptyCmdItem

            ' BOOLEAN
            MyEmptyCmdItem = InitializeMyCommandItem()
            SyntaxItemIndex += 1
            SyntaxPosition += 1
            With MyEmptyCmdItem
                .Index = SyntaxItemIndex
                .DisplayName = "Use Key Service to submit request from Local System context"
                .Switch = "-adminforcemachine"
                .DependencyPolicies = "-submit^14~24,-retrieve^14~24"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                .SyntaxPosition = SyntaxPosition
            End With
            ReDim Preserve .Item(SyntaxItemIndex)
            .Item(SyntaxItemIndex) = MyEmptyCmdItem

            ' BOOLEAN
            MyEmptyCmdItem = InitializeMyCommandItem()
            SyntaxItemIndex += 1
            SyntaxPosition += 1
            With MyEmptyCmdItem
                .Index = SyntaxItemIndex
                .DisplayName = "Use Current User context for accepting response"
                .Switch = "-user"
                .DependencyPolicies = "-new^14~24,-accept^14~24"
                ' ExclusiveList holds hyphen-delimited names; -user and -machine each list the
                ' other's Switch, so the exclusion is declared from both sides, and changing one
                ' switch means changing the other list too.
                .ExclusiveList = "-machine-"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                .SyntaxPosition = SyntaxPosition
            End With
            ReDim Preserve .Item(SyntaxItemIndex)
            .Item(SyntaxItemIndex) = MyEmptyCmdItem

            ' BOOLEAN
            MyEmptyCmdItem = InitializeMyCommandItem()
            SyntaxItemIndex += 1
            SyntaxPosition += 1
            With MyEmptyCmdItem
                .Index = SyntaxItemIndex
                .DisplayName = "Use Local Machine context for accepting response"
                .Switch = "-machine"
                .DependencyPolicies = "-new^14~24,-accept^14~24"
                .ExclusiveList = "-user-"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                .SyntaxPosition = SyntaxPosition
            End With
            ReDim Preserve .Item(SyntaxItemIndex)
            .Item(SyntaxItemIndex) = MyEmptyCmdItem

            ' STRING 
            MyEmptyCmdItem = InitializeMyCommandItem()
            SyntaxItemIndex += 1
            SyntaxPosition += 1
            With MyEmptyCmdItem
                .Index = SyntaxItemIndex
                .DisplayName = "Exchange Certificate File"
                .Switch = "-xchg"
                .DependencyPolicies = "-new^14~24"
                .InputControlType = InputControlTypeEnum.TextBox
                ' The only option item in colour group 3 with a BrowseDialogType; the other text
                ' options there are typed in.
                .BrowseDialogType = BrowseDialogTypeStruct.FileOpen
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                .SyntaxPosition = SyntaxPosition
            End With
            ReDim Preserve .Item(SyntaxItemIndex)
            .Item(SyntaxItemIndex) = MyEmptyCmdItem

            ' BOOLEAN
            MyEmptyCmdItem = InitializeMyCommandItem()
            SyntaxItemIndex += 1
            SyntaxPosition += 1
            With MyEmptyCmdItem
                .Index = SyntaxItemIndex
                .DisplayName = "Do not filter signing certificate selection by Enhanced Key Usage"
                .Switch = "-noeku"
                ' -noeku and -hash both list -policy and -sign.
                .DependencyPolicies = "-policy^14~24,-sign^14~24"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                .SyntaxPosition = SyntaxPosition
            End With
            ReDim Preserve .Item(SyntaxItemIndex)
            .Item(SyntaxItemIndex) = MyEmptyCmdItem

            ' BOOLEAN
            MyEmptyCmdItem = InitializeMyCommandItem()
            SyntaxItemIndex += 1
            SyntaxPosition += 1
            With MyEmptyCmdItem
                .Index = SyntaxItemIndex
                .DisplayName = "Use alternate signature algorithm"
                .Switch = "-alt"
                ' -alt is tied to -policy alone.
                .DependencyPolicies = "-policy^14~24"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                .SyntaxPosition = SyntaxPosition
            End With
            ReDim Preserve .Item(SyntaxItemIndex)
            .Item(SyntaxItemIndex) = MyEmptyCmdItem

            ' STRING
            MyEmptyCmdItem = InitializeMyCommandItem()
            SyntaxItemIndex += 1
            SyntaxPosition += 1
            With MyEmptyCmdItem
                .Index = SyntaxItemIndex
                .DisplayName = "Hash Algorithm"
                .Switch = "-hash"
                .DependencyPolicies = "-policy^14~24,-sign^14~24"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                .SyntaxPosition = SyntaxPosition
            End With
            ReDim Preserve .Item(SyntaxItemIndex)
            .Item(SyntaxItemIndex) = MyEmptyCmdItem

            '|------------------------------------------------------------------------------|
            '                              Request Files in                                 |
            '|------------------------------------------------------------------------------|

            ' STRING 
            MyEmptyCmdItem = InitializeMyCommandItem()
            SyntaxItemIndex += 1
            SyntaxPosition += 1
            With MyEmptyCmdItem
                .Index = SyntaxItemIndex
                .DisplayName = "Request File In (Base64-encoded/binary input file)"
                ' From here to the Certificate File in item, none of the items sets a Switch, only
                ' a label, dependencies and a control, and all take the group 5 colour.
                .DependencyPolicies = "-request^14~24,-policy^14~24,-sign^14~24,-submit^14~24"
                .InputControlType = InputControlTypeEnum.TextBox
                .BrowseDialogType = BrowseDialogTypeStruct.FileOpen
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_5_BackgroundColoR_
                .SyntaxPosition = SyntaxPosition
            End With
            ReDim Preserve .Item(SyntaxItemIndex)
            .Item(SyntaxItemIndex) = MyEmptyCmdItem

            ' STRING
            MyEmptyCmdItem = InitializeMyCommandItem()
            SyntaxItemIndex += 1
            SyntaxPosition += 1
            With MyEmptyCmdItem
                .Index = SyntaxItemIndex
                .DisplayName = "Request ID"
                ' The only entry whose first number is 13 rather than 14; it applies to -retrieve
                ' alone.
                .DependencyPolicies = "-retrieve^13~24"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_5_BackgroundColoR_
                .SyntaxPosition = SyntaxPosition
            End With
            ReDim Preserve .Item(SyntaxItemIndex)
            .Item(SyntaxItemIndex) = MyEmptyCmdItem

            '|------------------------------------------------------------------------------|
            '                              Request Files out                                |
            '|------------------------------------------------------------------------------|


            ' STRING 
            MyEmptyCmdItem = InitializeMyCommandItem()
            SyntaxItemIndex += 1
            SyntaxPosition += 1
            With MyEmptyCmdItem
                .Index = SyntaxItemIndex
                .DisplayName = "Certificate File Out (Base64-encoded X-509 file)"
                ' The three outputs that follow (certificate, chain, full response) share -submit
                ' and -retrieve and use FileSave.
                .DependencyPolicies = "-submit^14~24,-retrieve^14~24"
                .InputControlType = InputControlTypeEnum.TextBox
                .BrowseDialogType = BrowseDialogTypeStruct.FileSave
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_5_BackgroundColoR_
                .SyntaxPosition = SyntaxPosition
            End With
            ReDim Preserve .Item(SyntaxItemIndex)
            .Item(SyntaxItemIndex) = MyEmptyCmdItem

            ' STRING 
            MyEmptyCmdItem = InitializeMyCommandItem()
            SyntaxItemIndex += 1
            SyntaxPosition += 1
            With MyEmptyCmdItem
                .Index = SyntaxItemIndex
                .DisplayName = "Certificate Chain File Out (Base64-encoded PKCS7 file)"
                .DependencyPolicies = "-submit^14~24,-retrieve^14~24"
                .InputControlType = InputControlTypeEnum.TextBox
                .BrowseDialogType = BrowseDialogTypeStruct.FileSave
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_5_BackgroundColoR_
                .SyntaxPosition = SyntaxPosition
            End With
            ReDim Preserve .Item(SyntaxItemIndex)
            .Item(SyntaxItemIndex) = MyEmptyCmdItem

            ' STRING 
            MyEmptyCmdItem = InitializeMyCommandItem()
            SyntaxItemIndex += 1
            SyntaxPosition += 1
            With MyEmptyCmdItem
                .Index = SyntaxItemIndex
                .DisplayName = "Full Response File Out (Base64-encoded Full Response file)"
                .DependencyPolicies = "-submit^14~24,-retrieve^14~24"
                .InputControlType = InputControlTypeEnum.TextBox
                .BrowseDialogType = BrowseDialogTypeStruct.FileSave
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_5_BackgroundColoR_
                .SyntaxPosition = SyntaxPosition
            End With
            ReDim Preserve .Item(SyntaxItemIndex)
            .Item(SyntaxItemIndex) = MyEmptyCmdItem

            ' String
            MyEmptyCmdItem = InitializeMyCommandItem()
            SyntaxItemIndex += 1
            SyntaxPosition += 1
            With MyEmptyCmdItem
                .Index = SyntaxItemIndex
                .DisplayName = "Policy File In"
                .DependencyPolicies = "-new^14~24,-policy^14~24"
                .InputControlType = InputControlTypeEnum.TextBox
                .BrowseDialogType = BrowseDialogTypeStruct.FileOpen
                .AutoQuote = True
                ' FileFilterString is set only here and on the certificate chain input; its text
                ' uses the description|pattern form of a file dialog filter.
                .FileFilterString = "INF files(*.inf)|*.inf"
                .PermanentBgColor = globalItemGroup_5_BackgroundColoR_
                .SyntaxPosition = SyntaxPosition
            End With
            ReDim Preserve .Item(SyntaxItemIndex)
            .Item(SyntaxItemIndex) = MyEmptyCmdItem


            ' STRING 
            MyEmptyCmdItem = InitializeMyCommandItem()
            SyntaxItemIndex += 1
            SyntaxPosition += 1
            With MyEmptyCmdItem
                .Index = SyntaxItemIndex
                .DisplayName = "Request File Out (Base64-encoded output file)"
                ' Tied to the same three operations as -cert: -new, -policy and -sign.
                .DependencyPolicies = "-new^14~24,-policy^14~24,-sign^14~24"
                .InputControlType = InputControlTypeEnum.TextBox
                .BrowseDialogType = BrowseDialogTypeStruct.FileSave
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_5_BackgroundColoR_
                .SyntaxPosition = SyntaxPosition
            End With
            ReDim Preserve .Item(SyntaxItemIndex)
            .Item(SyntaxItemIndex) = MyEmptyCmdItem

            ' STRING 
            MyEmptyCmdItem = InitializeMyCommandItem()
            SyntaxItemIndex += 1
            SyntaxPosition += 1
            With MyEmptyCmdItem
                .Index = SyntaxItemIndex
                .DisplayName = "PKCS10 File Out (Base64-encoded PKCS10 output file)"
                ' The only output file tied to -policy alone.
                .DependencyPolicies = "-policy^14~24"
                .InputControlType = InputControlTypeEnum.TextBox
                .BrowseDialogType = BrowseDialogTypeStruct.FileSave
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_5_BackgroundColoR_
                .SyntaxPosition = SyntaxPosition
            End With
            ReDim Preserve .Item(SyntaxItemIndex)
            .Item(SyntaxItemIndex) = MyEmptyCmdItem

            ' STRING 
            MyEmptyCmdItem = InitializeMyCommandItem()
            SyntaxItemIndex += 1
            SyntaxPosition += 1
            With MyEmptyCmdItem
                .Index = SyntaxItemIndex
                .DisplayName = "Certificate Chain File In (Base64-encoded/binary certificate chain input file)"
                .DependencyPolicies = "-accept^14~24"
                ' Each entry is the exact DisplayName text of another -accept input, set between
                ' hyphens, so renaming any of the three inputs means editing the other two lists
                ' to match.
                .ExclusiveList = "-Certificate File in (Base64-encoded PKCS7 file)-Full Response File in (Base64-encoded Full Response file)-"
                .InputControlType = InputControlTypeEnum.TextBox
                .BrowseDialogType = BrowseDialogTypeStruct.FileOpen
                .AutoQuote = True
                .FileFilterString = "Certificate chain files(*.p7b;*.cer;*.crt)|*.p7b;*.cer;*.crt"
                .PermanentBgColor = globalItemGroup_5_BackgroundColoR_
                .SyntaxPosition = SyntaxPosition
            End With
            ReDim Preserve .Item(SyntaxItemIndex)
            .Item(SyntaxItemIndex) = MyEmptyCmdItem

            ' STRING
            MyEmptyCmdItem = InitializeMyCommandItem()
            SyntaxItemIndex += 1
            SyntaxPosition += 1
            With MyEmptyCmdItem
                .Index = SyntaxItemIndex
                .DisplayName = "Full Response File in (Base64-encoded Full Response file)"
                .DependencyPolicies = "-accept^14~24"
                ' Each of the three -accept inputs lists the other two, so the exclusion is
                ' declared from every side.
                .ExclusiveList = "-Certificate File in (Base64-encoded PKCS7 file)-Certificate Chain File In (Base64-encoded/binary certificate chain input file)-"
                .InputControlType = InputControlTypeEnum.TextBox
                .BrowseDialogType = BrowseDialogTypeStruct.FileSave
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_5_BackgroundColoR_
                .SyntaxPosition = SyntaxPosition
            End With
            ReDim Preserve .Item(SyntaxItemIndex)
            .Item(SyntaxItemIndex) = MyEmptyCmdItem

            ' STRING
            MyEmptyCmdItem = InitializeMyCommandItem()
            SyntaxItemIndex += 1
            SyntaxPosition += 1
            With MyEmptyCmdItem
                .Index = SyntaxItemIndex
                .DisplayName = "Certificate File in (Base64-encoded PKCS7 file)"
                .DependencyPolicies = "-accept^14~24"
                .ExclusiveList = "-Full Response File in (Base64-encoded Full Response file)-Certificate Chain File In (Base64-encoded/binary certificate chain input file)-"
                .InputControlType = InputControlTypeEnum.TextBox
                .BrowseDialogType = BrowseDialogTypeStruct.FileSave
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_5_BackgroundColoR_
                .SyntaxPosition = SyntaxPosition
            End With
            ReDim Preserve .Item(SyntaxItemIndex)
            .Item(SyntaxItemIndex) = MyEmptyCmdItem

            ' BOOLEAN
            MyEmptyCmdItem = InitializeMyCommandItem()
            SyntaxItemIndex += 1
            SyntaxPosition += 1
            With MyEmptyCmdItem
                .Index = SyntaxItemIndex
                .DisplayName = "Display full response properties"
                ' -v, -f and -q carry no DependencyPolicies, unlike all the group 3 and group 5
                ' items, and share colour group 1 with the operation combo.
                .Switch = "-v"
                .InputControlType = InputControlTypeEnum.CheckBox
                .IncludeInHelpSyntax = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = SyntaxPosition
            End With
            ReDim Preserve .Item(SyntaxItemIndex)
            .Item(SyntaxItemIndex) = MyEmptyCmdItem


            ' BOOLEAN
            MyEmptyCmdItem = InitializeMyCommandItem()
            SyntaxItemIndex += 1
            SyntaxPosition += 1
            With MyEmptyCmdItem
                .Index = SyntaxItemIndex
                .DisplayName = "overwrite existing files"
                .Switch = "-f"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = SyntaxPosition
            End With
            ReDim Preserve .Item(SyntaxItemIndex)
            .Item(SyntaxItemIndex) = MyEmptyCmdItem


            ' BOOLEAN
            MyEmptyCmdItem = InitializeMyCommandItem()
            SyntaxItemIndex += 1
            SyntaxPosition += 1
            With MyEmptyCmdItem
                .Index = SyntaxItemIndex
                .DisplayName = "Suppress all interactive dialogs"
                .Switch = "-q"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = SyntaxPosition
            End With
            ReDim Preserve .Item(SyntaxItemIndex)
            .Item(SyntaxItemIndex) = MyEmptyCmdItem

            ' HELP 
            MyEmptyCmdItem = New MyCommandItem
            SyntaxItemIndex += 1
            SyntaxPosition += 1
            With MyEmptyCmdItem
                .Index = SyntaxItemIndex
                .DisplayName = "Help"
                .Switch = "-?"
                ' Only the help item sets ExecuteOnDBLClick and IsHelpItem, and it sets no
                ' InputControlType.
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = SyntaxPosition
            End With
            ReDim Preserve .Item(SyntaxItemIndex)
            .Item(SyntaxItemIndex) = MyEmptyCmdItem
            ' Count is written once, after the last append, as last index plus one: 28 + 1 = 29,
            ' which matches the length of Item.
            .Count = SyntaxItemIndex + 1
        End With ' SyntaxItems

        Return SyntaxItems
    End Function

End Module
