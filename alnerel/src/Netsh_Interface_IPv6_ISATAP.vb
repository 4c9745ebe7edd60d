''' <summary>
''' Builds the menu data for the netsh interface ipv6 isatap commands as MyCommandItemCollection
''' values. There is one collection per command level, and each holds its items' display names,
''' switch text, input control kind, combo choices and syntax order. Dump and Set State build a
''' fresh collection and return it through the function's own name. Set Router, Set and Show take a
''' parent index and write straight into the shared NetCommandsVirtualListviewTrEE_ tree at fixed
''' child positions 8, 6, 6 and then 2 or 3. Set sizes the array that Set Router reaches through
''' Item(0), and Set calls both Set Router and Set State itself.
''' </summary>
Module IPv6_ISATAP_Dump
    Function InitializeNetshInterfaceIPv6ISATAPDumpData() As MyCommandItemCollection
        ' Inside the function its own name is the return variable, so every assignment in this
        ' block fills the collection the caller receives.
        With InitializeNetshInterfaceIPv6ISATAPDumpData
            .Count = 2
            ' ReDim with an upper bound of Count - 1 gives exactly Count slots, here 2, at indices
            ' 0 and 1, so Count and the array length stay equal.
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 lies outside the valid range 0 to Count - 1, so this index refers to no item.
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh interface ipv6 isatap Dump"

            ' ========== set commandItem[0] data ===============
            With .Item(0)
                .Index = 0
                .DisplayName = "Output To File"
                ' The switch is the output redirect sign followed by a space, and the save-file
                ' browse dialog set two lines below is offered for choosing the path that goes
                ' with it.
                .Switch = "> "
                .InputControlType = InputControlTypeEnum.TextBox
                .BrowseDialogType = Declarations.BrowseDialogTypeStruct.FileSave
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = Declarations.GlobalItemGroup_1_BackgroundColoR_
                ' Output To File sits at syntax position 7 and Help at 8, so the file target is
                ' placed before the help switch.
                .SyntaxPosition = 7
            End With
            ' ========== set commandItem[1] data ===============
            With .Item(1)
                .Index = 1
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = Declarations.GlobalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 8
            End With
        End With
    End Function
End Module

Module IPv6_ISATAP_Set_Router
    ''' <summary>
    ''' The function name is never assigned, so callers get the type's default value, and the one
    ''' caller shown ignores it.
    ''' </summary>
    Function InitializeNetshInterfaceIPv6ISATAPSetRouterData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        ' Writes into the global tree rather than a local result: child 8, then 6, 6, 2 and 0
        ' under the entry at parentIndeX_, which is Item(0) of the collection that
        ' InitializeNetshInterfaceIPv6ISATAPSetData has just sized.
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection
            .Count = 4
            ReDim .Item(.Count - 1)
            ' The Integer 0 is converted to False here, the same value the Dump and Set State
            ' collections give this flag.
            .ExtractDataOfSelectedItemOnly = 0
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh Interface IPv6 ISATAP Set Router"

            '====================== set commandItem[0] data =================================
            With .Item(0)
                .Index = 0
                .DisplayName = "Name"
                .Switch = "name="
                .InputControlType = InputControlTypeEnum.TextAndComboBox
                .AutoQuote = True
                ' The Name combo list gets one slot and a Count of 1, so the single Default choice
                ' fills it.
                ReDim .ComboBoxItems.Item(0)
                .ComboBoxItems.Count = 1

                ' IncrementComboIndex is called once with True as its first argument before the
                ' entry is filled, and the index for each field below then comes from a call with
                ' False, so the order of these three calls decides where Default lands.
                IncrementComboIndex(True, True)
                With .ComboBoxItems
                    .Item(IncrementComboIndex(False, True)).DisplayName = "Default"
                    .Item(IncrementComboIndex(False, True)).Switch = "default"
                End With
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = Declarations.GlobalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With

            '====================== set commandItem[1] data =================================
            With .Item(1)
                .Index = 1
                .DisplayName = "State"
                .Switch = "state="
                .InputControlType = InputControlTypeEnum.TextAndComboBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = Declarations.GlobalItemGroup_1_BackgroundColoR_

                ' set commandItem[1]'s combobox data.
                With .ComboBoxItems
                    ' ReDim .Item(2) gives three slots, 0 to 2, matching the Count of 3 set on the
                    ' next line.
                    ReDim .Item(2)
                    .Count = 3
                    .Item(0).DisplayName = "Enable"
                    .Item(0).Switch = "enabled"

                    .Item(1).DisplayName = "Disable"
                    .Item(1).Switch = "disabled"

                    .Item(2).DisplayName = "Default"
                    .Item(2).Switch = "default"
                End With
                ' The four router parameters run from syntax position 7 to 10: Name 7, State 8,
                ' Interval 9 and Help 10.
                .SyntaxPosition = 8
            End With

            '====================== set commandItem[2] data =================================
            With .Item(2)
                .Index = 2
                .DisplayName = "Interval"
                .Switch = "interval="
                ' Interval has only a free text box with no combo choices, so any value typed is
                ' taken as is.
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = Declarations.GlobalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 9
            End With

            '====================== set commandItem[3] data =================================
            With .Item(3)
                .Index = 3
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = Declarations.GlobalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 10
            End With
        End With
    End Function
End Module

Module IPv6_ISATAP_Set_State
    ''' <summary>
    ''' Builds a fresh collection and returns it, so the caller decides where it is placed in the
    ''' tree.
    ''' </summary>
    Function InitializeNetshInterfaceIPv6ISATAPSetStateData() As MyCommandItemCollection
        With InitializeNetshInterfaceIPv6ISATAPSetStateData
            .Count = 2
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh Interface IPv6 ISATAP Set State"

            ' ========== set commandItem[0] data ===============
            With .Item(0)
                .Index = 0
                .DisplayName = "State"
                .Switch = "state="
                .InputControlType = InputControlTypeEnum.TextAndComboBox
                ' Unlike the State item of Set Router, this one is required and not auto-quoted;
                ' its three choices repeat the router's enabled, disabled and default switches.
                .IsRequired = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = Declarations.GlobalItemGroup_1_BackgroundColoR_

                ' set commandItem[0]'s combobox data.
                With .ComboBoxItems
                    ReDim .Item(2)
                    .Count = 3
                    .Item(0).DisplayName = "Enable"
                    .Item(0).Switch = "enabled"

                    .Item(1).DisplayName = "Disable"
                    .Item(1).Switch = "disabled"

                    .Item(2).DisplayName = "Default"
                    .Item(2).Switch = "default"
                End With
                .SyntaxPosition = 8
            End With

            ' ========== set commandItem[1] data ===============
            With .Item(1)
                .Index = 1
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = Declarations.GlobalHelpItemBackgroundColoR_
                .IsHelpItem = True
                ' Help takes syntax position 10 here while State takes 8.
                .SyntaxPosition = 10
            End With
        End With
    End Function
End Module

Module IPv6_ISATAP_Set
    ''' <summary>
    ''' Fills the three entries of the Set level directly in the tree at child path 8, 6, 6, 2, then
    ''' gives each entry its parameter list: router in place and state by assignment.
    ''' </summary>
    Function InitializeNetshInterfaceIPv6ISATAPSetData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        '**************************************************************************
        ' this is a netsh interface ipv6 isatap set group
        ' and it's content are as shown below
        '   Commands in this context:
        '   ?                     - Displays a list of commands.
        '   Help                  - Displays a list of commands.
        '   router                - Displays or modifies the ISATAP configuration.
        '   state                 - Enables or disables ISATAP.
        '**************************************************************************
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).SubCommandsCollection
            ' ReDim without Preserve drops whatever this collection held, including earlier router
            ' parameters, so the Set Router call must come after this line, as it does below, or
            ' its data would be lost.
            ReDim .Item(2)
            .Count = 3

            ' True at this level, while the three parameter collections leave this flag False.
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh IPv6 ISATAP Set"

            ' ------------- defines commandItem[0]'s data ------------- 
            With .Item(0)
                .DisplayName = "Router"
                .FullName = "Router Information"
                .Switch = "router"
                .SyntaxPosition = 6
                .Index = 0
                .ExecuteOnDBLClick = True
            End With
            ' Fills the router parameter list in place through the tree path ending at this
            ' Item(0), so the returned value is not used.
            IPv6_ISATAP_Set_Router.InitializeNetshInterfaceIPv6ISATAPSetRouterData(parentIndeX_)

            ' ---------------- commandItem[1] data --------------------
            With .Item(1)
                .DisplayName = "State"
                .FullName = "ISATAP State"
                .Switch = "state"
                .SyntaxPosition = 6
                .Index = 1

                ' currently, we're generating/creating data for : "netsh interface ipv6 isatap set state ..."
                ' the "netsh interface ipv6 isatap set state" has state as it's subcommand.
                ' so we expand state in here.
                .SubCommandsCollection = IPv6_ISATAP_Set_State.InitializeNetshInterfaceIPv6ISATAPSetStateData()
            End With

            ' ---------------- commandItem[2] data --------------------
            With .Item(2)
                .DisplayName = "Help"
                ' Help at this level uses "?", while the parameter lists use "/?".
                .Switch = "?"
                .SyntaxPosition = 6
                .Index = 2
                .ExecuteOnDBLClick = True
            End With
        End With
    End Function
End Module

Module IPv6_ISATAP_Show
    Function InitializeNetshInterfaceIPv6ISATAPShowData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        '**************************************************************************
        ' this is a netsh interface ipv6 isatap show group
        ' and it's content are as shown below
        '    Commands in this context:
        '    ?                     - Displays a list of commands.
        '    Help                  - Displays a list of commands.
        '    router                - Displays or modifies the ISATAP configuration.
        '    state                 - Enables or disables ISATAP.
        '**************************************************************************

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(6).SubCommandsCollection.Item(3).SubCommandsCollection
            ' Show sits at child 3, beside Set at child 2, under the same 8, 6, 6 path, and is
            ' sized to three entries the same way.
            ReDim .Item(2)
            .Count = 3

            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh IPv6 ISATAP Show"

            ' defines commandItem[0]
            With .Item(0)
                .DisplayName = "Router"
                .FullName = "Router Information"
                .Switch = "router"
                .SyntaxPosition = 6
                .Index = 0
                .ExecuteOnDBLClick = True
            End With


            ' ---------------- commandItem[1] data --------------------
            With .Item(1)
                ' Under Show, State gets no sub-command list and is a double-click item like
                ' Router, unlike the State entry built by Set.
                .DisplayName = "State"
                .FullName = "ISATAP State"
                .Switch = "state"
                .SyntaxPosition = 6
                .Index = 1
                .ExecuteOnDBLClick = True
            End With

            ' ---------------- commandItem[2] data --------------------
            With .Item(2)
                .DisplayName = "Help"
                .Switch = "?"
                .SyntaxPosition = 6
                .Index = 2
                .ExecuteOnDBLClick = True
            End With
        End With
    End Function
End Module
