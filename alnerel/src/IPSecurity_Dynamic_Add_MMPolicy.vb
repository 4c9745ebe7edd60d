''' <summary>
''' Builds the parameter rows of the list labelled Netsh IPSecurity Dynamic Add MMPolicy, writing
''' straight into the shared NetCommandsVirtualListviewTrEE_ at the collection reached from
''' parentIndeX_ through slots 9, 1, 0 and 0. The function first sizes that collection and sets its
''' list-wide flags, then fills slots 0 to 6 in order. Each row is built in a local and stored once
''' its settings are complete. Text rows are auto-quoted, and three rows are Yes/No combos drawn
''' from yesNoCombO_. The certificate row is linked to the preshared key row through
''' DependencyPolicies.
''' </summary>
Module IPSecurity_Dynamic_Add_MMPolicy
    ''' <summary>
    ''' Fills the seven parameters for adding a main mode policy, at the path ending
    ''' Item(0).Item(0). The Add list calls this after allocating its array. The function returns
    ''' Nothing and works by writing into the tree.
    ''' </summary>
    Function InitializeNetshIPSecurityDynamicAddMMPolicyData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        ' Count 7 must match the array's upper bound of 6 on the next line. Each Index must equal
        ' the slot it is stored in.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Count = 7
        ' A new array replaces whatever the collection held, so calling this again discards
        ' earlier rows and rebuilds all seven. Every statement walks the same path from
        ' parentIndeX_, which must name an existing entry whose slots 9, 1 and 0 already hold
        ' collections.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item = New MyCommandItem(6) {}
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.IsEndOfBranch = True
        ' -1 is below the lowest slot, 0, so no row starts out selected.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.ParentName = "Netsh IPSecurity Dynamic Add MMPolicy"

        ' SyntaxPosition in this list runs 7, 8 and 9 for the first three rows, then pairs rows 3
        ' and 4 at 10 and rows 5 and 6 at 11. There is no Help row, so the last slot holds a
        ' parameter.
        Dim item0 As New MyCommandItem
        With item0
            .Index = 0
            .DisplayName = "Name"
            ' As in the quick mode list, Name goes through TextboxOnlySwitch rather than Switch.
            .TextboxOnlySwitch = "name="
            .InputControlType = InputControlTypeEnum.TextBox
            .IsRequired = True
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0) = item0

        Dim item1 As New MyCommandItem
        With item1
            .Index = 1
            .DisplayName = "Main Mode policy"
            ' Main mode policy is free text rather than a combo. With Name and both lifetimes it
            ' is one of the four required rows, while all three combos are optional.
            .Switch = "mmsecmethods="
            .InputControlType = InputControlTypeEnum.TextBox
            .IsRequired = True
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 8
        End With
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1) = item1

        Dim item2 As New MyCommandItem
        With item2
            .Index = 2
            .DisplayName = "Enable Identity Protect"
            .Switch = "identityprotection="
            .InputControlType = InputControlTypeEnum.ComboBox
            ' This row takes its entries from yesNoCombO_ rather than building its own array as
            ' the rule list's Mirrored row does.
            .ComboBoxItems = yesNoCombO_
            ' This is the only Yes/No parameter in this list whose default is Yes.
            .ComboBoxItems.DefaultItemIndex = 0
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 9
        End With
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2) = item2

        Dim item3 As New MyCommandItem
        With item3
            .Index = 3
            .DisplayName = "SA lifetime (MM Minutes)"
            ' The lifetime values are free text, with no numeric range set anywhere in this list.
            .Switch = "mmsalifetimeminutes="
            .InputControlType = InputControlTypeEnum.TextBox
            ' Minutes and sessions are both required and share SyntaxPosition 10.
            .IsRequired = True
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 10
        End With
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3) = item3

        Dim item4 As New MyCommandItem
        With item4
            .Index = 4
            .DisplayName = "SA lifetime (MM Sessions)"
            .Switch = "mmsalifetimesessions="
            .InputControlType = InputControlTypeEnum.TextBox
            .IsRequired = True
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 10
        End With
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4) = item4

        Dim item5 As New MyCommandItem
        With item5
            .Index = 5
            .DisplayName = "Use Preshared Key when making connection"
            ' Here psk is a Yes/No choice, while the rule list takes the same psk= switch as free
            ' text.
            .Switch = "psk="
            .InputControlType = InputControlTypeEnum.ComboBox
            .ComboBoxItems = yesNoCombO_
            ' Index 1 rather than item2's 0, so this row starts on the other Yes/No entry.
            .ComboBoxItems.DefaultItemIndex = 1
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 11
        End With
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5) = item5

        Dim item6 As New MyCommandItem
        With item6
            .Index = 6
            .DisplayName = "Use Certificates when making connection (Y/N)"
            ' Unlike the other two Yes/No rows, this one also sets AutoQuote, and it shares
            ' SyntaxPosition 11 with the preshared key row before it.
            .Switch = "rootcacertificate="
            .InputControlType = InputControlTypeEnum.ComboBox
            .ComboBoxItems = yesNoCombO_
            .ComboBoxItems.DefaultItemIndex = 1
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 11
            ' "psk" is item5's switch without the "=", so renaming that switch breaks the tie
            ' between the certificate choice and the preshared key answer.
            .DependencyPolicies = "psk^15^1"
        End With
        ' Slot 6 is Count minus one, so this store fills the array. An eighth row would need both
        ' Count and the array bound raised.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(6) = item6

    End Function
End Module
