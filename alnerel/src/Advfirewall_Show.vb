''' <summary>
''' Builds the submenu under Show as eight items in alphabetical order, all at syntax position 4 and
''' all marked to execute on double-click. All five profile items take their options from
''' InitializeAdvfirewallShowAllProfilesData. Global properties gets a separate end-of-branch list
''' of parameters, and Help and Store have no children. As at the parent level, only the selected
''' item's data is extracted and nothing is selected at the start.
''' </summary>
Module Advfirewall_Show

    Function InitializeAdvfirewallShowData() As MyCommandItemCollection

        InitializeAdvfirewallShowData = Nothing
        InitializeAdvfirewallShowData.ExtractDataOfSelectedItemOnly = True
        InitializeAdvfirewallShowData.CurrentlySelectedItemIndex = -1

        With InitializeAdvfirewallShowData

            'Setup commands:
            Dim i As Integer = -1
            ' This is one past the parent level's 3, and the global-properties list counts up from
            ' this same 4 for its own items.
            Dim DefSyntaxPos As Integer = 4
            'Deselect every other item as soon as the user selects
            'one item:

            i += 1
            ReDim Preserve .Item(0 To i)
            .Item(i).DisplayName = "All profiles"
            .Item(i).SyntaxPosition = DefSyntaxPos
            .Item(i).Switch = "allprofiles" '-p
            .Item(i).Index = i
            .Item(i).ExecuteOnDBLClick = True
            ' The builder is called again for each profile item, so each item stores the value
            ' returned by its own call.
            .Item(i).SubCommandsCollection = InitializeAdvfirewallShowAllProfilesData()

            i += 1
            ReDim Preserve .Item(0 To i)
            .Item(i).DisplayName = "Current profile"
            .Item(i).SyntaxPosition = DefSyntaxPos
            .Item(i).Switch = "currentprofile" '-s
            .Item(i).Index = i
            .Item(i).ExecuteOnDBLClick = True
            .Item(i).SubCommandsCollection = InitializeAdvfirewallShowAllProfilesData()

            i += 1
            ReDim Preserve .Item(0 To i)
            .Item(i).DisplayName = "Domain profile"
            .Item(i).SyntaxPosition = DefSyntaxPos
            .Item(i).Switch = "domainprofile" '-d
            .Item(i).Index = i
            .Item(i).ExecuteOnDBLClick = True
            .Item(i).SubCommandsCollection = InitializeAdvfirewallShowAllProfilesData()

            i += 1
            ReDim Preserve .Item(0 To i)
            .Item(i).DisplayName = "Global properties"
            .Item(i).SyntaxPosition = DefSyntaxPos
            .Item(i).Switch = "global"
            .Item(i).Index = i
            .Item(i).ExecuteOnDBLClick = True
            .Item(i).SubCommandsCollection = InitializeAdvfirewallShowGlobalPropertiesData()

            i += 1
            ReDim Preserve .Item(0 To i)
            .Item(i).DisplayName = "Help"
            .Item(i).SyntaxPosition = DefSyntaxPos
            .Item(i).Switch = "help"
            .Item(i).Index = i
            .Item(i).ExecuteOnDBLClick = True

            i += 1
            ReDim Preserve .Item(0 To i)
            .Item(i).DisplayName = "Private profile"
            .Item(i).SyntaxPosition = DefSyntaxPos
            .Item(i).Switch = "privateprofile" '-Private
            .Item(i).Index = i
            .Item(i).ExecuteOnDBLClick = True
            .Item(i).SubCommandsCollection = InitializeAdvfirewallShowAllProfilesData()

            i += 1
            ReDim Preserve .Item(0 To i)
            .Item(i).DisplayName = "Public profile"
            .Item(i).SyntaxPosition = DefSyntaxPos
            .Item(i).Switch = "publicprofile" '-Public
            .Item(i).Index = i
            .Item(i).ExecuteOnDBLClick = True
            .Item(i).SubCommandsCollection = InitializeAdvfirewallShowAllProfilesData()

            i += 1
            ReDim Preserve .Item(0 To i)
            ' Store is a leaf, and FullName gives it a longer label beside the short DisplayName.
            .Item(i).DisplayName = "Store"
            .Item(i).FullName = "Current Interactive Session Policy Store"
            .Item(i).SyntaxPosition = DefSyntaxPos
            .Item(i).Switch = "store"
            .Item(i).Index = i
            .Item(i).ExecuteOnDBLClick = True

            ' Eight blocks leave i at 7, so Count is 8.
            .Count = i + 1

        End With 'InitializeAdvfirewallShow

    End Function

End Module
