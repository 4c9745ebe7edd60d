' Builds the fixed list of 17 command options for a directory statistics command and returns it as
' one collection. Each option is made as a MyCommandItem, given a label, a switch, an input
' control type, a colour group and a syntax position, and then stored in the slot equal to its
' Index. Option items run from index 0 to 15, and their SyntaxPosition values run from 2 to 17 in
' the same order. The Help item is last, at index 16 with position 18. Combo-box options carry
' their own small choice lists, with a label and a switch text for each choice. The only outside
' state read is the global background colour values.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.ControlChars

Module DSAStatistics
	
	
    ''' <summary>
    ''' Fills a local collection field by field and returns it through the function name; nothing is
    ''' shared between calls, so each call produces a new, independent list.
    ''' </summary>
    Public Function InitializeDSAStatisticsData() As MyCommandItemCollection

        ' Return value.
        Dim oMyCommandItemColl As MyCommandItemCollection

        ' Create the data.
        With oMyCommandItemColl
            ' Count and the array size must agree: ReDim with upper bound 16 gives 17 slots (0 to
            ' 16), matching Count = 17, so adding an option means raising both numbers and adding
            ' a slot assignment.
            .Count = 17
            ReDim .Item(16)
            ' These collection-level flags mark this list as a leaf of options (IsEndOfBranch
            ' True), not a branch that opens sub-lists, and -1 means no option is selected when
            ' the list is first shown.
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1


            ' Logging level -----------

            Dim LoggingLevelItem As New MyCommandItem


            With LoggingLevelItem
                .Index = 0
                .DisplayName = "Logging level"
                .Switch = "-loglevel:"
                .InputControlType = InputControlTypeEnum.ComboBox
                ' ReDim's upper bound is one less than the number of choices (2 gives slots 0 to
                ' 2), and the Count set next must equal that number of slots.
                ReDim .ComboBoxItems.Item(2)
                .ComboBoxItems.Count = 3
                ' Each choice pairs the text shown to the user (DisplayName) with the value text
                ' (Switch) that goes with the parent's "-loglevel:" switch; for example, picking
                ' "Debug" supplies "debug".
                .ComboBoxItems.Item(0).DisplayName = "Debug"
                .ComboBoxItems.Item(0).Switch = "debug"
                .ComboBoxItems.Item(1).DisplayName = "Trace"
                .ComboBoxItems.Item(1).Switch = "trace"
                ' The "(default)" suffix is only part of the label; nothing in this code
                ' preselects that choice.
                .ComboBoxItems.Item(2).DisplayName = "Info (default)"
                .ComboBoxItems.Item(2).Switch = "info"
                .ConcatenateTextValueToPrevText = True
                ' Colour groups sort the options visually: group 1 for the query and output
                ' options, group 3 for User, Domain and Password, and group 4 for the later check
                ' and debug options.
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                ' Syntax positions start at 2 and rise by one per item in slot order, so a new
                ' option placed between others needs the positions after it shifted too.
                .SyntaxPosition = 2
            End With


            ' The item is stored in the slot equal to its Index (0 here), and every later item
            ' keeps that same match.
            .Item(0) = LoggingLevelItem
            ' Output -----------

            Dim OutputItem As New MyCommandItem


            With OutputItem
                .Index = 1
                .DisplayName = "Output"
                .Switch = "-output:"
                .InputControlType = InputControlTypeEnum.ComboBox

                ReDim .ComboBoxItems.Item(2)
                .ComboBoxItems.Count = 3
                .ComboBoxItems.Item(0).DisplayName = "File"
                .ComboBoxItems.Item(0).Switch = "file"
                .ComboBoxItems.Item(1).DisplayName = "Screen"
                .ComboBoxItems.Item(1).Switch = "Screen"
                .ComboBoxItems.Item(2).DisplayName = "Both (default)"
                .ComboBoxItems.Item(2).Switch = "both"
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 3
            End With


            .Item(1) = OutputItem

            ' Servers -----------

            Dim ServersItem As New MyCommandItem


            With ServersItem
                .Index = 2
                .DisplayName = "Servers"
                .Switch = "-s:"
                ' Text-box options take free text, so they get no ComboBoxItems list and no choice
                ' count.
                .InputControlType = InputControlTypeEnum.TextBox
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 4
            End With


            .Item(2) = ServersItem


            ' Search root -----------

            Dim SearchrootItem As New MyCommandItem


            With SearchrootItem
                .Index = 3
                .DisplayName = "Search Objects Base DN"
                .Switch = "-b:"
                .InputControlType = InputControlTypeEnum.TextBox
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 5
            End With

            .Item(3) = SearchrootItem


            ' SearchScope -----------

            Dim SearchScopeItem As New MyCommandItem


            With SearchScopeItem
                .Index = 4
                .DisplayName = "Search Scope"
                .Switch = "-scope:"
                .InputControlType = InputControlTypeEnum.ComboBox
                ReDim .ComboBoxItems.Item(2)
                .ComboBoxItems.Count = 3
                .ComboBoxItems.Item(0).DisplayName = "Base"
                .ComboBoxItems.Item(0).Switch = "BASE"
                .ComboBoxItems.Item(1).DisplayName = "One level"
                .ComboBoxItems.Item(1).Switch = "ONELEVEL"
                .ComboBoxItems.Item(2).DisplayName = "Subtree (default)"
                .ComboBoxItems.Item(2).Switch = "SUBTREE"
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 6
            End With


            ' The Search Scope choices pair mixed-case labels with upper-case switch values such
            ' as "SUBTREE".
            .Item(4) = SearchScopeItem
            ' Search Filter -----------

            Dim SearchFilterItem As New MyCommandItem


            With SearchFilterItem
                .Index = 5
                .DisplayName = "Search Filter"
                .Switch = "-filter:"
                .InputControlType = InputControlTypeEnum.TextBox
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With


            .Item(5) = SearchFilterItem
            ' Sort -----------

            Dim SortItem As New MyCommandItem


            With SortItem
                .Index = 6
                .DisplayName = "Sort"
                .Switch = "-sort:"
                .InputControlType = InputControlTypeEnum.ComboBox
                ' Two-choice options use upper bound 1 and Count 2; the same true/false pattern
                ' repeats for Stats Only, Debug and the two check options.
                ReDim .ComboBoxItems.Item(1)
                .ComboBoxItems.Count = 2
                .ComboBoxItems.Item(0).DisplayName = "True"
                .ComboBoxItems.Item(0).Switch = "true"
                .ComboBoxItems.Item(1).DisplayName = "False (default)"
                .ComboBoxItems.Item(1).Switch = "false"
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 8
            End With


            .Item(6) = SortItem

            ' Stats Only -----------

            Dim StatsItem As New MyCommandItem


            With StatsItem
                .Index = 7
                .DisplayName = "Stats Only"
                .Switch = "-t:"
                .InputControlType = InputControlTypeEnum.ComboBox
                ReDim .ComboBoxItems.Item(1)
                .ComboBoxItems.Count = 2
                ' Unlike the other true/false options, Stats Only labels True as its default
                ' choice, so the "(default)" marker sits on item 0 here.
                .ComboBoxItems.Item(0).DisplayName = "True (default)"
                .ComboBoxItems.Item(0).Switch = "true"
                .ComboBoxItems.Item(1).DisplayName = "False"
                .ComboBoxItems.Item(1).Switch = "false"
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 9
            End With


            .Item(7) = StatsItem
             

            ' Entries per page -----------

            Dim EntriesPerPageItem As New MyCommandItem


            With EntriesPerPageItem
                .Index = 8
                .DisplayName = "Entries Per Page"
                .Switch = "-p:"
                .InputControlType = InputControlTypeEnum.TextBox
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 10
            End With


            .Item(8) = EntriesPerPageItem
            

            ' User -----------

            Dim UserItem As New MyCommandItem


            With UserItem
                .Index = 9
                .DisplayName = "User"
                .Switch = "-u:"
                ' Only User is given a browse dialog type, so it alone is tied to a users browse
                ' dialog, and it starts colour group 3.
                .BrowseDialogType = BrowseDialogTypeStruct.Users
                .InputControlType = InputControlTypeEnum.TextBox
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                .SyntaxPosition = 11
            End With


            .Item(9) = UserItem
             

            ' AuthDomain -----------

            Dim AuthDomainItem As New MyCommandItem


            With AuthDomainItem
                .Index = 10
                .DisplayName = "Authenticating Domain"
                .Switch = "-d:"
                .InputControlType = InputControlTypeEnum.TextBox
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                .SyntaxPosition = 12
            End With


            .Item(10) = AuthDomainItem
             

            ' Password -----------

            Dim PasswordItem As New MyCommandItem


            With PasswordItem
                .Index = 11
                .DisplayName = "Password"
                .Switch = "-pwd:"
                ' IsPassword is set only on this item among the 17.
                .IsPassword = True
                .InputControlType = InputControlTypeEnum.TextBox
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                .SyntaxPosition = 13
            End With


            .Item(11) = PasswordItem

            ' Query Attrs -----------

            Dim QueryAttrsItem As New MyCommandItem


            With QueryAttrsItem
                .Index = 12
                .DisplayName = "Query Attributes"
                .Switch = "-gcattrs:"
                .InputControlType = InputControlTypeEnum.TextBox
                .ConcatenateTextValueToPrevText = True
                ' Query Attributes starts colour group 4; its switch is "-gcattrs:" even though
                ' the label does not say so.
                .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
                .SyntaxPosition = 14
            End With


            .Item(12) = QueryAttrsItem
            ' Add Debug Info -----------

            Dim DebugItem As New MyCommandItem


            With DebugItem
                .Index = 13
                .DisplayName = "Add Debug Information"
                .Switch = "-debug:"
                .InputControlType = InputControlTypeEnum.ComboBox
                ReDim .ComboBoxItems.Item(1)
                .ComboBoxItems.Count = 2
                .ComboBoxItems.Item(0).DisplayName = "True"
                .ComboBoxItems.Item(0).Switch = "true"
                .ComboBoxItems.Item(1).DisplayName = "False (default)"
                .ComboBoxItems.Item(1).Switch = "false"
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
                .SyntaxPosition = 15
            End With


            .Item(13) = DebugItem
            ' Check for mangled RDNs in member attribute -----------

            Dim CheckForMangledMemberDnItem As New MyCommandItem


            ' Both check options use a long switch name with the same True/False (default False)
            ' choice list; only the label and switch text differ between them.
            With CheckForMangledMemberDnItem
                .Index = 14
                .DisplayName = "Check For Mangled RDNs In Member Attribute"
                .Switch = "-checkForMangledMemberDn:"
                .InputControlType = InputControlTypeEnum.ComboBox
                ReDim .ComboBoxItems.Item(1)
                .ComboBoxItems.Count = 2
                .ComboBoxItems.Item(0).DisplayName = "True"
                .ComboBoxItems.Item(0).Switch = "true"
                .ComboBoxItems.Item(1).DisplayName = "False (default)"
                .ComboBoxItems.Item(1).Switch = "false"
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
                .SyntaxPosition = 16
            End With


            .Item(14) = CheckForMangledMemberDnItem

            ' Check for bad single valued attrs with multiple values -----------

            Dim CheckForBadSingleValuedAttrItem As New MyCommandItem


            With CheckForBadSingleValuedAttrItem
                .Index = 15
                .DisplayName = "Check Single Valued Attrs With Multiple Values"
                .Switch = "-checkForBadSingleValuedAttr:"
                .InputControlType = InputControlTypeEnum.ComboBox
                ReDim .ComboBoxItems.Item(1)
                .ComboBoxItems.Count = 2
                .ComboBoxItems.Item(0).DisplayName = "True"
                .ComboBoxItems.Item(0).Switch = "true"
                .ComboBoxItems.Item(1).DisplayName = "False (default)"
                .ComboBoxItems.Item(1).Switch = "false"
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
                .SyntaxPosition = 17
            End With


            .Item(15) = CheckForBadSingleValuedAttrItem
            ' Help Item -----------

            Dim HelpItem As New MyCommandItem

            ' The Help item sets no input control type or choices; it is marked as the help entry,
            ' acts on a double click, and uses its own help background colour.
            With HelpItem
                .Index = 16
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                ' Position 18 skips nothing: options fill positions 2 to 17, so Help follows them
                ' and comes last in syntax order.
                .SyntaxPosition = 18
            End With


            ' Help fills the last slot, 16, which is the upper bound set by the ReDim at the top,
            ' so the array is full with no empty slots.
            .Item(16) = HelpItem
            
        End With

        ' Return the results.
        InitializeDSAStatisticsData = oMyCommandItemColl

    End Function
	
End Module
