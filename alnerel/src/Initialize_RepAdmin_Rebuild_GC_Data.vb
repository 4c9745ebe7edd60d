''' <summary>
''' Builds the input items for a RepAdmin rebuild GC command line: a required DC name, an optional
''' home server, optional credentials, a retry flag and a help entry. Each item is filled inside a
''' With block, then the Item array grows by one and the item goes into the slot equal to its Index.
''' The password item is tied by its DependencyPolicies to the user item's "/u:" switch, so both
''' strings must stay in step. Count is set last, after every slot is filled.
''' </summary>
Module Initialize_RepAdmin_Rebuild_GC_Data
    ''' <summary>
    ''' Builds six items, from DC at Index 0 to help at Index 5. It uses the same counters and array
    ''' growth as the registry key builder, but has no choice lists or dependencies.
    ''' </summary>
    Public Function InitializeRepAdminRebuildGCData() As MyCommandItemCollection
        ' Assigning to the function name makes this collection the return value, and a new one is
        ' built on every call.
        InitializeRepAdminRebuildGCData = New MyCommandItemCollection
        With InitializeRepAdminRebuildGCData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 means no item is selected; valid selections run from 0 to Count - 1.
            .CurrentlySelectedItemIndex = -1
            Dim newData As New MyCommandItem

            Dim enumeratorIndex As Integer = -1
            ' Both counters advance before each item is filled: DC gets Index 0 and base + 1, the
            ' password gets Index 3 and base + 4, and retry gets Index 4 and base + 5.
            Dim syntaxPositionIndex As Integer = globalNextSyntaxPosition_

            newData = InitializeMyCommandItem()
            enumeratorIndex += 1 : syntaxPositionIndex += 1
            With newData
                .Index = enumeratorIndex
                ' DC has no switch, so only its SyntaxPosition, globalNextSyntaxPosition_ + 1, places
                ' its text.
                .DisplayName = "DC"
                .AutoQuote = True
                .IsRequired = True
                .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
                .SyntaxPosition = syntaxPositionIndex
            End With
            ' ReDim Preserve grows the array by one slot and keeps the earlier items, so each slot
            ' must match the Index set above.
            ReDim Preserve .Item(enumeratorIndex)
            .Item(enumeratorIndex) = newData        'DC Name

            newData = InitializeMyCommandItem()
            enumeratorIndex += 1 : syntaxPositionIndex += 1
            With newData
                .Index = enumeratorIndex
                .DisplayName = "Home server DNS name"
                ' Unlike DC, this item is neither required nor auto-quoted. With the concatenation
                ' flag set, its value is joined to the previous text, which is the switch ending
                ' in a colon.
                .Switch = "/homeserver:"
                .InputControlType = InputControlTypeEnum.TextBox
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = syntaxPositionIndex
            End With
            ReDim Preserve .Item(enumeratorIndex)
            .Item(enumeratorIndex) = newData

            newData = InitializeMyCommandItem()
            enumeratorIndex += 1 : syntaxPositionIndex += 1
            With newData
                .Index = enumeratorIndex
                .DisplayName = "Domain\User"
                ' This exact string is the key in the password item's DependencyPolicies, so
                ' renaming one means renaming the other.
                .Switch = "/u:"
                .AutoQuote = True
                ' Groups 5, 6 and 74 match the credential and retry items of the other RepAdmin
                ' builders.
                .SharedValuesGroupIndex = 5
                .ConcatenateTextValueToPrevText = True
                .InputControlType = InputControlTypeEnum.TextBox
                .BrowseDialogType = BrowseDialogTypeStruct.Users
                .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                .SyntaxPosition = syntaxPositionIndex
            End With
            ReDim Preserve .Item(enumeratorIndex)
            .Item(enumeratorIndex) = newData

            newData = InitializeMyCommandItem()
            enumeratorIndex += 1 : syntaxPositionIndex += 1
            With newData
                .Index = enumeratorIndex
                .DisplayName = "User's password"
                ' The "/u:" key names the Domain\User switch above.
                .DependencyPolicies = "/u:^1~2"
                .Switch = "/pw:"
                .SharedValuesGroupIndex = 6
                ' The password is required, but its policy links it to the Domain\User item.
                .IsRequired = True
                .ConcatenateTextValueToPrevText = True
                .InputControlType = InputControlTypeEnum.TextBox
                .IsPassword = True
                .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                .SyntaxPosition = syntaxPositionIndex
            End With
            ReDim Preserve .Item(enumeratorIndex)
            .Item(enumeratorIndex) = newData

            newData = InitializeMyCommandItem()
            enumeratorIndex += 1 : syntaxPositionIndex += 1
            With newData
                .Index = enumeratorIndex
                .DisplayName = "Retry failed DC binding"
                .Switch = "/retry"
                ' As a checkbox it adds only its switch and takes no typed value.
                .InputControlType = InputControlTypeEnum.CheckBox
                .SharedValuesGroupIndex = 74
                .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                .SyntaxPosition = syntaxPositionIndex
            End With
            ReDim Preserve .Item(enumeratorIndex)
            .Item(enumeratorIndex) = newData

            ' Unlike the other items, this one comes from New rather than InitializeMyCommandItem,
            ' so it starts with only the type's defaults.
            Dim helpItem As New MyCommandItem
            enumeratorIndex += 1 : syntaxPositionIndex += 1
            With helpItem
                .Index = enumeratorIndex
                .DisplayName = "Help"
                .Switch = "/help:rebuildgc"
                ' A double click runs this item directly instead of opening it for editing.
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                ' The help item uses the base position rather than base + 6.
                .SyntaxPosition = globalNextSyntaxPosition_
            End With
            ReDim Preserve .Item(enumeratorIndex)
            .Item(enumeratorIndex) = helpItem

            ' Count is 6, one past the help item's Index of 5.
            .Count = enumeratorIndex + 1
        End With
    End Function
End Module
