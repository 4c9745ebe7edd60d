Imports System.Math
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Diagnostics
Imports System.ComponentModel
Imports Microsoft.Win32

Module IPSecurity_Static
    ''' <summary>
    ''' Builds the menu of netsh ipsec static verbs as a value type, setting fields directly on the
    ''' implicit return variable. Only one verb is picked at a time.
    ''' </summary>
    Public Function InitializeNetshIPSecurityStaticData() As MyCommandItemCollection

        ' (8) is the upper bound, so this holds nine items, indices 0 to 8, matching Count below.
        ' Adding a command means raising both and giving the new item the next Index.
        InitializeNetshIPSecurityStaticData.Item = New MyCommandItem(8) {}
        InitializeNetshIPSecurityStaticData.Count = 9
        InitializeNetshIPSecurityStaticData.ExtractDataOfSelectedItemOnly = True
        ' -1 lies outside the valid indices 0 to Count-1, so no entry starts selected.
        InitializeNetshIPSecurityStaticData.CurrentlySelectedItemIndex = -1
        InitializeNetshIPSecurityStaticData.ParentName = "Netsh IPSecurity Static"

        ' Fields are set straight on array elements with no New. The language allows this only for
        ' a value type, so each MyCommandItem starts with default field values.
        InitializeNetshIPSecurityStaticData.Item(0).DisplayName = "Add"
        InitializeNetshIPSecurityStaticData.Item(0).FullName = "Create New Policies and Related Information"
        InitializeNetshIPSecurityStaticData.Item(0).Switch = "add"
        ' Every verb here shares position 4, one deeper than the ipsec entries at position 3 that
        ' lead to this menu.
        InitializeNetshIPSecurityStaticData.Item(0).SyntaxPosition = 4
        InitializeNetshIPSecurityStaticData.Item(0).Index = 0
        ' Child collections are built eagerly, so building this menu also builds every static
        ' sub-menu below it.
        InitializeNetshIPSecurityStaticData.Item(0).SubCommandsCollection = InitializeNetshIPSecurityStaticAddData()

        InitializeNetshIPSecurityStaticData.Item(1).DisplayName = "Delete"
        InitializeNetshIPSecurityStaticData.Item(1).FullName = "Delete Policies and Related Information"
        InitializeNetshIPSecurityStaticData.Item(1).Switch = "delete"
        InitializeNetshIPSecurityStaticData.Item(1).SyntaxPosition = 4
        InitializeNetshIPSecurityStaticData.Item(1).Index = 1
        InitializeNetshIPSecurityStaticData.Item(1).SubCommandsCollection = InitializeNetshIPSecurityStaticDeleteData()

        InitializeNetshIPSecurityStaticData.Item(2).DisplayName = "Dump"
        InitializeNetshIPSecurityStaticData.Item(2).FullName = "Display Configuration Script"
        InitializeNetshIPSecurityStaticData.Item(2).Switch = "dump"
        InitializeNetshIPSecurityStaticData.Item(2).SyntaxPosition = 4
        ' Dump is flagged to run on double-click and also carries its own parameter list.
        InitializeNetshIPSecurityStaticData.Item(2).ExecuteOnDBLClick = True
        InitializeNetshIPSecurityStaticData.Item(2).Index = 2
        InitializeNetshIPSecurityStaticData.Item(2).SubCommandsCollection = InitializeNetshIPSecurityStaticDumpData()

        InitializeNetshIPSecurityStaticData.Item(3).DisplayName = "Export policy"
        InitializeNetshIPSecurityStaticData.Item(3).FullName = "Export All Policies from Policy Store"
        InitializeNetshIPSecurityStaticData.Item(3).Switch = "exportpolicy"
        InitializeNetshIPSecurityStaticData.Item(3).SyntaxPosition = 4
        InitializeNetshIPSecurityStaticData.Item(3).Index = 3
        InitializeNetshIPSecurityStaticData.Item(3).SubCommandsCollection = InitializeNetshIPSecurityStaticExportPolicyData()

        InitializeNetshIPSecurityStaticData.Item(4).DisplayName = "Import policy"
        InitializeNetshIPSecurityStaticData.Item(4).FullName = "Import All Policies from Policy Store"
        InitializeNetshIPSecurityStaticData.Item(4).Switch = "importpolicy"
        InitializeNetshIPSecurityStaticData.Item(4).SyntaxPosition = 4
        InitializeNetshIPSecurityStaticData.Item(4).Index = 4
        InitializeNetshIPSecurityStaticData.Item(4).SubCommandsCollection = InitializeNetshIPSecurityStaticImportPolicyData()

        InitializeNetshIPSecurityStaticData.Item(5).DisplayName = "Rst policy exmpls"
        InitializeNetshIPSecurityStaticData.Item(5).FullName = "Restore Policy Examples"
        InitializeNetshIPSecurityStaticData.Item(5).Switch = "restorepolicyexamples"
        InitializeNetshIPSecurityStaticData.Item(5).SyntaxPosition = 4
        InitializeNetshIPSecurityStaticData.Item(5).Index = 5
        InitializeNetshIPSecurityStaticData.Item(5).SubCommandsCollection = InitializeNetshIPSecurityStaticRestorePolicyExamplesData()

        InitializeNetshIPSecurityStaticData.Item(6).DisplayName = "Set"
        InitializeNetshIPSecurityStaticData.Item(6).FullName = "Modify Existing Policies and Related Information"
        InitializeNetshIPSecurityStaticData.Item(6).Switch = "set"
        InitializeNetshIPSecurityStaticData.Item(6).SyntaxPosition = 4
        InitializeNetshIPSecurityStaticData.Item(6).Index = 6
        InitializeNetshIPSecurityStaticData.Item(6).SubCommandsCollection = InitializeNetshIPSecurityStaticSetData()

        InitializeNetshIPSecurityStaticData.Item(7).DisplayName = "Show"
        InitializeNetshIPSecurityStaticData.Item(7).FullName = "Display Details of Policies and Related Information"
        InitializeNetshIPSecurityStaticData.Item(7).Switch = "show"
        InitializeNetshIPSecurityStaticData.Item(7).SyntaxPosition = 4
        InitializeNetshIPSecurityStaticData.Item(7).Index = 7
        InitializeNetshIPSecurityStaticData.Item(7).SubCommandsCollection = InitializeNetshIPSecurityStaticShowData()

        ' Help has no FullName and no child collection, so it is a leaf of this menu.
        InitializeNetshIPSecurityStaticData.Item(8).DisplayName = "Help"
        InitializeNetshIPSecurityStaticData.Item(8).Switch = "?"
        InitializeNetshIPSecurityStaticData.Item(8).SyntaxPosition = 4
        InitializeNetshIPSecurityStaticData.Item(8).Index = 8
        InitializeNetshIPSecurityStaticData.Item(8).ExecuteOnDBLClick = True


    End Function
End Module

Module IPSecurity
    ''' <summary>
    ''' Builds the ipsec menu in place under slot 9 of the entry given by parentIndeX_ in
    ''' NetCommandsVirtualListviewTrEE_. Nothing is assigned to the function's own return value
    ''' here.
    ''' </summary>
    Public Function InitializeNetshIPSecurityData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' ######################################################################
        ' ----------------------------------------------------------------------
        ' Start initialization of Netsh IPSecurity switch list.
        ' ----------------------------------------------------------------------
        ' ######################################################################
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(3)
        ' Count 4 matches the four slots, 0 to 3, created by the ReDim above.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Count = 4
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.ExtractDataOfSelectedItemOnly = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.CurrentlySelectedItemIndex = -1

        ' All four ipsec entries sit at position 3.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(0).DisplayName = "Dump"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(0).Switch = "dump"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(0).SyntaxPosition = 3
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(0).Index = 0
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(0).ExecuteOnDBLClick = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(0).SubCommandsCollection = InitializeNetshIPSecurityDumpData()

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).DisplayName = "Dynamic"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).Switch = "dynamic"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SyntaxPosition = 3
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).Index = 1
        ' Unlike its siblings, the Dynamic entry gets no SubCommandsCollection assignment in this
        ' function. parentIndeX_ is passed on instead, and this call runs only after the ReDim
        ' above and after entry 1 has its label.
        InitializeNetshIPSecurityDynamicData(parentIndeX_)

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(2).DisplayName = "Static"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(2).Switch = "static"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(2).SyntaxPosition = 3
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(2).Index = 2
        ' The whole static sub-menu is built here and stored under entry 2.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(2).SubCommandsCollection = InitializeNetshIPSecurityStaticData()

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(3).DisplayName = "Help"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(3).Switch = "?"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(3).SyntaxPosition = 3
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(3).Index = 3
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(3).ExecuteOnDBLClick = True

    End Function

End Module
Module Static_Dump
    ''' <summary>
    ''' Parameter list for ipsec static dump, a leaf level where items can add text together rather
    ''' than only the selected one.
    ''' </summary>
    Public Function InitializeNetshIPSecurityStaticDumpData() As MyCommandItemCollection
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' #########################################################################
        ' Start initialization of Netsh IPSecurity static Dump command datastructure.
        ' #########################################################################
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '
        ' netsh>interface>ipsec>static dump 
        ' Example:none
        ' Usage:
        ' Dump [<Flags>] [<Filename>]
        ' None
        ' Parameters:
        ' Tag Value
        ' Flags *
        ' Filename *
        '
        ' Return codes:
        ' Code Text
        ' 0 
        ' OK 
        ' 1 
        ' Other
        ' 
        '
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        
        With InitializeNetshIPSecurityStaticDumpData
            ' Count must equal the array length; ReDim .Item(1) gives two slots, 0 and 1.
            .Count = 2
            ReDim .Item(1)
            ' Leaf parameter lists pair False here with IsEndOfBranch set, while the menu levels
            ' above set True because only one of their entries is picked.
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh ipsec static Dump"
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            With .Item(0)
                .Index = 0
                .DisplayName = "Output To File"
                ' "> " is the shell redirection operator, so the file picked here receives the
                ' command's output rather than being passed to netsh. The chosen path is joined
                ' onto this switch text.
                .Switch = "> "
                .InputControlType = InputControlTypeEnum.TextBox
                .BrowseDialogType = BrowseDialogTypeStruct.FileSave
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                ' Redirection at 7 precedes Help at 8.
                .SyntaxPosition = 7
            End With
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            With .Item(1)
                .Index = 1
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 8
            End With
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        End With

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' ###########################################################
        ' End of initialization of Netsh IPSecurity static Dump command datastructure.
        ' ###########################################################
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    End Function


End Module

Module Lan_Add_Profile
    ''' <summary>
    ''' Parameter list for netsh lan add profile. It holds a required XML file, an optional
    ''' interface, then Help, appended one at a time.
    ''' </summary>
    Public Function InitializeNetshLANAddProfileData() As MyCommandItemCollection
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' #########################################################################
        ' Start initialization of Netsh LAN Add Profile command datastructure.
        ' #########################################################################
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' netsh lan add profile 
        ' Example:none
        ' Usage:
        ' Add profile name=<Profile XML File> [[interface=]<Interface>]
        ' Adds this wired LAN profile to the list of profiles. This profile is also saved in the
        ' profile store. The user must be an administrator to carry out this operation.
        ' Parameters:
        ' Tag Value
        ' name * Required. Specifies the name of the profile to be added to the profile store.
        ' interface Optional. Specifies the name of the interface.
        '
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Dim tmP_ As New MyCommandItem
        With InitializeNetshLANAddProfileData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1


            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            '111111111111111111111111111111111111111111111111111
            Dim indeX As Integer = -1
            Dim syntaXpos As Integer = 5
            tmP_ = InitializeMyCommandItem()
            indeX += 1
            syntaXpos += 1
            tmP_.Index = indeX
            tmP_.DisplayName = "Profile XML File"
            tmP_.Switch = "filename="
            tmP_.InputControlType = InputControlTypeEnum.TextBox
            tmP_.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
            tmP_.IsRequired = True
            tmP_.AutoQuote = True
            ' The filter uses the common dialog format of description, bar, pattern. Further pairs
            ' can be appended after another bar.
            tmP_.FileFilterString = "XML files(*.xml)|*.xml"
            tmP_.ConcatenateTextValueToPrevText = True
            tmP_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tmP_.SyntaxPosition = syntaXpos
            ' Preserve keeps the items already added while growing the array by one; without it
            ' each ReDim would reset earlier entries to defaults. On the first pass the array is
            ' still unset, and ReDim Preserve simply creates it.
            ReDim Preserve .Item(indeX)
            ' Assigning a value type copies it, so later changes to tmP_ would not reach the
            ' stored item.
            .Item(indeX) = tmP_

            indeX += 1
            syntaXpos += 1
            ReDim Preserve .Item(indeX)
            ' The shared interface item is copied into this slot. The Index, SyntaxPosition and
            ' Switch set below change only this copy, not the shared source.
            .Item(indeX) = InitializeNesthInterfaceNameSharedSwitchData
            .Item(indeX).Index = indeX
            .Item(indeX).SyntaxPosition = syntaXpos
            .Item(indeX).Switch = "interface="
            Dim TempMycommandItemTypeVariable_ As New MyCommandItem
            indeX += 1
            syntaXpos += 1
            TempMycommandItemTypeVariable_.Index = indeX
            TempMycommandItemTypeVariable_.DisplayName = "Help"
            TempMycommandItemTypeVariable_.Switch = "?"
            TempMycommandItemTypeVariable_.ExecuteOnDBLClick = True
            TempMycommandItemTypeVariable_.PermanentBgColor = globalHelpItemBackgroundColoR_
            TempMycommandItemTypeVariable_.IsHelpItem = True
            TempMycommandItemTypeVariable_.SyntaxPosition = syntaXpos
            ReDim Preserve .Item(indeX)
            .Item(indeX) = TempMycommandItemTypeVariable_
            ' Count comes from the last index: 2 + 1 = 3, the array length. It must be set after
            ' the last ReDim.
            .Count = indeX + 1

        End With


        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' ###########################################################
        ' End of initialization of Netsh LAN Add Profile command datastructure.
        ' ###########################################################
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    End Function


End Module

Module LAN_Add
    ''' <summary>
    ''' Menu for netsh lan add; only the picked entry is used.
    ''' </summary>
    Public Function InitializeNetshLANAddData() As MyCommandItemCollection
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' #########################################################################
        ' Start initialization of Netsh LAN Add command datastructure.
        ' #########################################################################
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '
        ' netsh lan add 
        ' Example:none
        ' Usage:
        ' none
        ' The following commands are available:
        '   Commands in this context:
        '   ?                          - Displays a list of commands.
        '   profile                    - adds a LAN profile.
        ' To view help for a command, type the command, followed by a space, and
        ' then type ?.
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        With InitializeNetshLANAddData
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1
            Dim indeX As Integer = -1
            ' syntaXpos is never raised in this menu, because Help and Profile are alternatives
            ' that fill the same position 4.
            Dim syntaXpos As Integer = 4
            ' Help comes first at this level with index 0, unlike the ipsec static menu where it
            ' is last. Index must follow array order.
            indeX += 1
            ReDim Preserve .Item(indeX)
            .Item(indeX).DisplayName = "Help"
            .Item(indeX).SyntaxPosition = syntaXpos
            .Item(indeX).Switch = "?"
            .Item(indeX).Index = indeX
            .Item(indeX).ExecuteOnDBLClick = True

            indeX += 1
            ReDim Preserve .Item(indeX)
            .Item(indeX).DisplayName = "Profile"
            .Item(indeX).FullName = "LAN Profile"
            .Item(indeX).SyntaxPosition = syntaXpos
            .Item(indeX).Switch = "profile"
            .Item(indeX).Index = indeX
            ' Profile's parameter list, at positions 6 onward, is nested under this entry.
            .Item(indeX).SubCommandsCollection = InitializeNetshLANAddProfileData()

            .Count = indeX + 1

        End With

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' ###########################################################
        ' End of initialization of Netsh LAN Add command datastructure.
        ' ###########################################################
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    End Function


End Module

Module LAN_Delete_Profile
    ''' <summary>
    ''' Parameter list for netsh lan delete profile: an optional interface, then Help.
    ''' </summary>
    Public Function InitializeNetshLANDeleteProfileData() As MyCommandItemCollection
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' #########################################################################
        ' Start initialization of Netsh LAN Delete Profile command datastructure.
        ' #########################################################################
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '
        ' netsh lan delete profile 
        ' Example:none
        ' Usage:
        ' Delete [[interface=]<Interface>]
        ' Deletes (deactivates) the wired LAN profile active on the specified interface. Associ-
        ' ated user policies are removed. This profile is no longer saved in the profile store. The
        ' user must be an administrator to carry out this operation.
        ' Parameters:
        ' Tag Value
        ' interface Optional. Specifies the name of the interface.
        '
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Dim tmP_ As New MyCommandItem
        With InitializeNetshLANDeleteProfileData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            '222222222222222222222222
            Dim indeX As Integer = -1
            ' With the same -1 and 5 starting values, interface gets index 0 at position 6 and
            ' Help gets index 1 at position 7. Count ends at 2.
            Dim syntaXpos As Integer = 5
            indeX += 1
            syntaXpos += 1
            ReDim Preserve .Item(indeX)
            .Item(indeX) = InitializeNesthInterfaceNameSharedSwitchData
            .Item(indeX).Index = indeX
            .Item(indeX).SyntaxPosition = syntaXpos
            .Item(indeX).Switch = "interface="
            Dim TempMycommandItemTypeVariable_ As New MyCommandItem
            indeX += 1
            syntaXpos += 1
            TempMycommandItemTypeVariable_.Index = indeX
            TempMycommandItemTypeVariable_.DisplayName = "Help"
            TempMycommandItemTypeVariable_.Switch = "?"
            TempMycommandItemTypeVariable_.ExecuteOnDBLClick = True
            TempMycommandItemTypeVariable_.PermanentBgColor = globalHelpItemBackgroundColoR_
            TempMycommandItemTypeVariable_.IsHelpItem = True
            TempMycommandItemTypeVariable_.SyntaxPosition = syntaXpos
            ReDim Preserve .Item(indeX)
            .Item(indeX) = TempMycommandItemTypeVariable_
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            .Count = indeX + 1
        End With

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' ###########################################################
        ' End of initialization of Netsh LAN Delete Profile command datastructure.
        ' ###########################################################
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    End Function


End Module

Module LAN_Delete
    ''' <summary>
    ''' Menu for netsh lan delete, the same shape as the add menu: Help at 0 and Profile at 1, both
    ''' at position 4.
    ''' </summary>
    Public Function InitializeNetshLANDeleteData() As MyCommandItemCollection
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' #########################################################################
        ' Start initialization of Netsh LAN Delete command datastructure.
        ' #########################################################################
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '
        ' netsh lan delete 
        ' Example:none
        ' Usage:
        ' none
        ' The following commands are available:
        '   Commands in this context:
        '   ?                          - Displays a list of commands.
        '   profile                    - deletes a LAN profile.
        ' To view help for a command, type the command, followed by a space, and
        ' then type ?.
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        With InitializeNetshLANDeleteData
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1
            Dim indeX As Integer = -1
            Dim syntaXpos As Integer = 4
            indeX += 1
            ReDim Preserve .Item(indeX)
            .Item(indeX).DisplayName = "Help"
            .Item(indeX).SyntaxPosition = syntaXpos
            .Item(indeX).Switch = "?"
            .Item(indeX).Index = indeX
            .Item(indeX).ExecuteOnDBLClick = True

            indeX += 1
            ReDim Preserve .Item(indeX)
            .Item(indeX).DisplayName = "Profile"
            .Item(indeX).FullName = "LAN Profile"
            .Item(indeX).SyntaxPosition = syntaXpos
            .Item(indeX).Switch = "profile"
            .Item(indeX).Index = indeX
            .Item(indeX).SubCommandsCollection = InitializeNetshLANDeleteProfileData()

            .Count = indeX + 1

        End With

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' ###########################################################
        ' End of initialization of Netsh LAN Delete command datastructure.
        ' ###########################################################
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    End Function
End Module

Module LAN_Export_Profile
    ''' <summary>
    ''' Parameter list for netsh lan export profile: a required destination folder, an optional
    ''' interface, then Help, at positions 6, 7 and 8.
    ''' </summary>
    Public Function InitializeNetshLANExportProfileData() As MyCommandItemCollection
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' #########################################################################
        ' Start initialization of Netsh LAN Export Profile command datastructure.
        ' #########################################################################
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '
        ' netsh lan export profile 
        ' Example:none
        ' Usage:
        ' Export profile folder=<Folder To Save In> [[interface=]<Interface>]
        ' Exports to the specified folder the wired LAN profile for the specified interface to a
        ' profile XML file. If the interface parameter is not used, the profile for the first in the list
        ' of wired LAN interfaces is exported.
        ' Parameters:
        ' Tag Value
        ' folder * Required. Specifies the destination folder where the profile XML file will be saved.
        ' interface Optional. Specifies the name of the interface.
        '
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Dim tmP_ As New MyCommandItem
        With InitializeNetshLANExportProfileData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            '111111111111111111111111111111111111
            Dim indeX As Integer = -1
            Dim syntaXpos As Integer = 5
            tmP_ = InitializeMyCommandItem()
            indeX += 1
            syntaXpos += 1
            tmP_.Index = indeX
            tmP_.DisplayName = "Folder To Save In"
            tmP_.Switch = "folder="
            tmP_.InputControlType = InputControlTypeEnum.TextBox
            ' A folder dialog is used since the command takes a destination folder, so no file
            ' filter is set.
            tmP_.BrowseDialogType = BrowseDialogTypeStruct.Folder
            tmP_.IsRequired = True
            tmP_.AutoQuote = True
            tmP_.ConcatenateTextValueToPrevText = True
            tmP_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tmP_.SyntaxPosition = syntaXpos
            ReDim Preserve .Item(indeX)
            .Item(indeX) = tmP_
            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            indeX += 1
            syntaXpos += 1
            ReDim Preserve .Item(indeX)
            .Item(indeX) = InitializeNesthInterfaceNameSharedSwitchData
            .Item(indeX).Index = indeX
            .Item(indeX).SyntaxPosition = syntaXpos
            ' This forces the item to not required, whatever the shared interface item carries.
            .Item(indeX).IsRequired = False
            .Item(indeX).Switch = "interface="

            Dim TempMycommandItemTypeVariable_ As New MyCommandItem
            indeX += 1
            syntaXpos += 1
            TempMycommandItemTypeVariable_.Index = indeX
            TempMycommandItemTypeVariable_.DisplayName = "Help"
            TempMycommandItemTypeVariable_.Switch = "?"
            TempMycommandItemTypeVariable_.ExecuteOnDBLClick = True
            TempMycommandItemTypeVariable_.PermanentBgColor = globalHelpItemBackgroundColoR_
            TempMycommandItemTypeVariable_.IsHelpItem = True
            TempMycommandItemTypeVariable_.SyntaxPosition = syntaXpos
            ReDim Preserve .Item(indeX)
            .Item(indeX) = TempMycommandItemTypeVariable_
            .Count = indeX + 1

        End With

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' ###########################################################
        ' End of initialization of Netsh LAN Export Profile command datastructure.
        ' ###########################################################
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    End Function
End Module

Module LAN_Export
    ''' <summary>
    ''' Menu for netsh lan export, with Help at 0 and Profile at 1.
    ''' </summary>
    Public Function InitializeNetshLANExportData() As MyCommandItemCollection
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' #########################################################################
        ' Start initialization of Netsh LAN Export command datastructure.
        ' #########################################################################
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '
        ' netsh lan export 
        ' Example:none
        ' Usage:
        ' none
        ' The following commands are available:
        '   Commands in this context:
        '   ?                          - Displays a list of commands.
        '   profile                    - Exports a LAN profile from the system to an XML file.
        ' To view help for a command, type the command, followed by a space, and
        ' then type ?.
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        With InitializeNetshLANExportData
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1
            Dim indeX As Integer = -1
            Dim syntaXpos As Integer = 4
            indeX += 1
            ReDim Preserve .Item(indeX)
            .Item(indeX).DisplayName = "Help"
            .Item(indeX).SyntaxPosition = syntaXpos
            .Item(indeX).Switch = "?"
            .Item(indeX).Index = indeX
            .Item(indeX).ExecuteOnDBLClick = True

            indeX += 1
            ReDim Preserve .Item(indeX)
            .Item(indeX).DisplayName = "Profile"
            .Item(indeX).FullName = "LAN Profile"
            .Item(indeX).SyntaxPosition = syntaXpos
            .Item(indeX).Switch = "profile"
            .Item(indeX).Index = indeX
            .Item(indeX).SubCommandsCollection = InitializeNetshLANExportProfileData()

            .Count = indeX + 1

        End With

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' ###########################################################
        ' End of initialization of Netsh LAN Export command datastructure.
        ' ###########################################################
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    End Function
End Module

Module LAN_Reconnect
    ''' <summary>
    ''' Parameter list for netsh lan reconnect: the optional interface at position 6 and Help at 7.
    ''' </summary>
    Public Function InitializeNetshLANReconnectData() As MyCommandItemCollection
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' #########################################################################
        ' Start initialization of Netsh LAN Reconnect command datastructure.
        ' #########################################################################
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '
        ' netsh lan reconnect 
        ' Example:none
        ' Usage:
        ' Reconnect [[interface=]<Interface>]
        ' Authenticates the wired LAN profile on the specified interface. The profile user policy is
        ' applied to VPN connections. The user must be an administrator to carry out this operation.
        ' Parameters:
        ' Tag Value
        ' interface Optional. Specifies the name of the interface.
        '
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Dim tmP_ As New MyCommandItem
        With InitializeNetshLANReconnectData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1


            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            '1111111111111111111111111111111111111111111111111111111111111
            Dim indeX As Integer = -1
            Dim syntaXpos As Integer = 5
            indeX += 1
            syntaXpos += 1
            ReDim Preserve .Item(indeX)
            .Item(indeX) = InitializeNesthInterfaceNameSharedSwitchData
            .Item(indeX).Index = indeX
            .Item(indeX).SyntaxPosition = syntaXpos
            ' The same explicit not-required override as in export profile.
            .Item(indeX).IsRequired = False
            .Item(indeX).Switch = "interface="
            Dim TempMycommandItemTypeVariable_ As New MyCommandItem
            indeX += 1
            syntaXpos += 1
            TempMycommandItemTypeVariable_.Index = indeX
            TempMycommandItemTypeVariable_.DisplayName = "Help"
            TempMycommandItemTypeVariable_.Switch = "?"
            TempMycommandItemTypeVariable_.ExecuteOnDBLClick = True
            TempMycommandItemTypeVariable_.PermanentBgColor = globalHelpItemBackgroundColoR_
            TempMycommandItemTypeVariable_.IsHelpItem = True
            TempMycommandItemTypeVariable_.SyntaxPosition = syntaXpos
            ReDim Preserve .Item(indeX)
            .Item(indeX) = TempMycommandItemTypeVariable_

            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            .Count = indeX + 1
        End With

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' ###########################################################
        ' End of initialization of Netsh LAN Reconnect command datastructure.
        ' ###########################################################
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    End Function

End Module

Module LAN_Set_AutoConfig
    ''' <summary>
    ''' Parameter list for netsh lan set autoconfig: a required yes or no choice, an optional
    ''' interface, then Help, at positions 6, 7 and 8.
    ''' </summary>
    Public Function InitializeNetshLANSetAutoConfigData() As MyCommandItemCollection
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' #########################################################################
        ' Start initialization of Netsh LAN Set AutoConfig command datastructure.
        ' #########################################################################
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '
        ' netsh lan set autoconfig 
        ' Example:none
        ' Usage:
        ' autoconfig enabled=<Yes | No> [[interface=]<Interface>]
        ' Enables or disables the specified interface for the wired LAN context. If Yes is selected,
        ' policies for autoconfig of the specified interface can be applied. If the interface (optional
        ' parameter) is not named, the autoconfig mode for all wired LAN interfaces is set. The user
        ' must be an administrator to carry out this operation.
        ' Parameters:
        ' Tag Value
        ' enabled * Required. Specifies the autoconfig setting.
        ' ^</Tag> Valid values are as follows:
        ' - No
        ' - Yes
        ' interface Optional. Specifies the name of the interface.
        '
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Dim tmP_ As New MyCommandItem
        With InitializeNetshLANSetAutoConfigData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1


            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            ' 11111111111111111111111111111111
            Dim indeX As Integer = -1
            Dim syntaXpos As Integer = 5
            tmP_ = InitializeMyCommandItem()
            indeX += 1
            syntaXpos += 1
            tmP_.Index = indeX
            tmP_.DisplayName = "Enabled"
            tmP_.Switch = "enabled="
            tmP_.InputControlType = InputControlTypeEnum.ComboBox
            tmP_.IsRequired = True
            ' The choices for enabled= come from yesNoCombO_.
            tmP_.ComboBoxItems = yesNoCombO_
            tmP_.ConcatenateTextValueToPrevText = True
            tmP_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tmP_.SyntaxPosition = syntaXpos
            ReDim Preserve .Item(indeX)
            .Item(indeX) = tmP_
            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            indeX += 1
            syntaXpos += 1
            ReDim Preserve .Item(indeX)
            .Item(indeX) = InitializeNesthInterfaceNameSharedSwitchData
            .Item(indeX).Index = indeX
            .Item(indeX).SyntaxPosition = syntaXpos
            .Item(indeX).Switch = "interface="
            Dim TempMycommandItemTypeVariable_ As New MyCommandItem
            indeX += 1
            syntaXpos += 1
            TempMycommandItemTypeVariable_.Index = indeX
            TempMycommandItemTypeVariable_.DisplayName = "Help"
            TempMycommandItemTypeVariable_.Switch = "?"
            TempMycommandItemTypeVariable_.ExecuteOnDBLClick = True
            TempMycommandItemTypeVariable_.PermanentBgColor = globalHelpItemBackgroundColoR_
            TempMycommandItemTypeVariable_.IsHelpItem = True
            TempMycommandItemTypeVariable_.SyntaxPosition = syntaXpos
            ReDim Preserve .Item(indeX)
            .Item(indeX) = TempMycommandItemTypeVariable_
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

            .Count = indeX + 1
        End With


        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' ###########################################################
        ' End of initialization of Netsh LAN Set AutoConfig command datastructure.
        ' ###########################################################
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    End Function


End Module

Module LAN_Set_BlockPeriod
    ''' <summary>
    ''' Parameter list for netsh lan set blockperiod: a required value, then Help. There is no
    ''' interface item, so Help lands at position 7 and Count ends at 2.
    ''' </summary>
    Public Function InitializeNetshLANSetBlockPeriodData() As MyCommandItemCollection
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' #########################################################################
        ' Start initialization of Netsh LAN Set BlockPeriod command datastructure.
        ' #########################################################################
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '
        ' netsh lan set blockperiod 
        ' Example:none
        ' Usage:
        ' value=<Value (minutes)>
        ' Sets the amount of wait time before the next reconnect when the previous reconnection
        ' failed. The value set takes effect after the next reconnection. The user must be an admin-
        ' istrator to carry out this operation.
        ' Parameters:
        ' Tag Value
        ' value * Required. Specifies a number, in minutes, for the time between reconnects.
        '
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        Dim tmP_ As New MyCommandItem
        With InitializeNetshLANSetBlockPeriodData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1


            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            '1111111111111111111111111111111111
            Dim indeX As Integer = -1
            Dim syntaXpos As Integer = 5
            tmP_ = InitializeMyCommandItem()
            indeX += 1
            syntaXpos += 1
            tmP_.Index = indeX
            tmP_.DisplayName = "Value (minutes)"
            tmP_.Switch = "value="
            tmP_.InputControlType = InputControlTypeEnum.TextBox
            tmP_.IsRequired = True
            tmP_.AutoQuote = True
            tmP_.ConcatenateTextValueToPrevText = True
            tmP_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tmP_.SyntaxPosition = syntaXpos
            ReDim Preserve .Item(indeX)
            .Item(indeX) = tmP_
            ' Help follows directly at index 1, position 7.
            Dim TempMycommandItemTypeVariable_ As New MyCommandItem
            indeX += 1
            syntaXpos += 1
            TempMycommandItemTypeVariable_.Index = indeX
            TempMycommandItemTypeVariable_.DisplayName = "Help"
            TempMycommandItemTypeVariable_.Switch = "?"
            TempMycommandItemTypeVariable_.ExecuteOnDBLClick = True
            TempMycommandItemTypeVariable_.PermanentBgColor = globalHelpItemBackgroundColoR_
            TempMycommandItemTypeVariable_.IsHelpItem = True
            TempMycommandItemTypeVariable_.SyntaxPosition = syntaXpos
            ReDim Preserve .Item(indeX)
            .Item(indeX) = TempMycommandItemTypeVariable_

            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            .Count = indeX + 1
        End With


        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' ###########################################################
        ' End of initialization of Netsh LAN Set BlockPeriod command datastructure.
        ' ###########################################################
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    End Function


End Module
