''' <summary>
''' Top level of the WMIC tree: launch, global switches, alias/class/path, context, exit and Help,
''' all at one syntax position.
''' </summary>
Module WMIC

    ''' <summary>
    ''' Fills six slots in block order. The global switches and alias/class/path entries take their
    ''' choices from child builders called inside their blocks. Launch, context, exit and Help have
    ''' no child list and are marked to run on double-click.
    ''' </summary>
    Public Function InitializeWMICData() As MyCommandItemCollection

        Dim wmicObjColl_ As MyCommandItemCollection
        With wmicObjColl_

            ' Set True here as in the global switch list, while the leaf lists set it False.
            ' IsEndOfBranch is left unassigned at this level, whereas the leaf lists set it True.
            .ExtractDataOfSelectedItemOnly = True
            ' -1 lies below the first index 0, so no slot starts out marked as chosen.
            .CurrentlySelectedItemIndex = -1

            ' Starts at -1 so the first increment gives slot 0 and Count ends as the last index
            ' plus one.
            Dim wmicItemIndex_ As Integer = -1

            '-----------------------------------------------------------
            '>>> syntax position
            '-----------------------------------------------------------
            globalNextSyntaxPosition_ += 1
            ' One position covers the whole level. The counter is put back to it before each entry
            ' so every child builder starts from the same base, and the reset before Help leaves
            ' it there on return.
            Dim wmicSyntaxPosition_ As Integer = globalNextSyntaxPosition_

            '-----------------------------------------------------------
            wmicItemIndex_ += 1
            '-----------------------------------------------------------
            globalNextSyntaxPosition_ = wmicSyntaxPosition_

            ' Slots are filled in place through .Item(index) rather than built with
            ' InitializeMyCommandItem and copied in as the leaf lists do. Any field a block does
            ' not assign keeps whatever the new slot starts with.
            ReDim Preserve .Item(wmicItemIndex_)

            .Item(wmicItemIndex_).DisplayName = ">Launch>"
            .Item(wmicItemIndex_).FullName = "run Windows Management Instrumentation (WMI) Command-line tool"
            .Item(wmicItemIndex_).SyntaxPosition = wmicSyntaxPosition_
            .Item(wmicItemIndex_).Switch = "Wmic"
            .Item(wmicItemIndex_).Index = wmicItemIndex_
            ' Launch and global switches are both marked as command roots; the other entries are
            ' not.
            .Item(wmicItemIndex_).IsCommandRoot = True
            ' Launch, context, exit and Help set this flag; the two entries with child lists do
            ' not.
            .Item(wmicItemIndex_).ExecuteOnDBLClick = True

            '-------------------------------------------------------------------
            wmicItemIndex_ += 1
            '-------------------------------------------------------------------
            globalNextSyntaxPosition_ = wmicSyntaxPosition_

            ReDim Preserve .Item(wmicItemIndex_)

            .Item(wmicItemIndex_).DisplayName = "global switches"
            .Item(wmicItemIndex_).SyntaxPosition = wmicSyntaxPosition_
            .Item(wmicItemIndex_).Index = wmicItemIndex_
            .Item(wmicItemIndex_).IsCommandRoot = True
            ' The child builder bumps the counter once for its own level and sets it back to that
            ' value before returning. With base 5 here, the counter becomes 6 and all its entries
            ' take 6. The reset before the next block brings the counter back to 5.
            .Item(wmicItemIndex_).SubCommandsCollection = InitializeWMICGlobalSwitchesData()

            '-------------------------------------------------------------------
            wmicItemIndex_ += 1
            '-------------------------------------------------------------------
            globalNextSyntaxPosition_ = wmicSyntaxPosition_

            ReDim Preserve .Item(wmicItemIndex_)

            .Item(wmicItemIndex_).DisplayName = "alias/class/path"
            .Item(wmicItemIndex_).FullName = ""
            .Item(wmicItemIndex_).SyntaxPosition = wmicSyntaxPosition_
            .Item(wmicItemIndex_).Switch = ""
            ' This entry has an empty name and switch of its own. Its choices come from
            ' InitializeWMICAliasesData.
            .Item(wmicItemIndex_).Index = wmicItemIndex_
            '-----------------
            .Item(wmicItemIndex_).SubCommandsCollection = InitializeWMICAliasesData()
            '-----------------

            '-------------------------------------------------------------------
            wmicItemIndex_ += 1
            '-------------------------------------------------------------------
            globalNextSyntaxPosition_ = wmicSyntaxPosition_

            ReDim Preserve .Item(wmicItemIndex_)

            .Item(wmicItemIndex_).DisplayName = "context"
            .Item(wmicItemIndex_).FullName = " Display the state of all the global switches"
            .Item(wmicItemIndex_).SyntaxPosition = wmicSyntaxPosition_
            ' The switch is a bare word with no slash, like exit and the Wmic launch word; only
            ' Help uses the slash form at this level.
            .Item(wmicItemIndex_).Switch = "context"
            .Item(wmicItemIndex_).Index = wmicItemIndex_
            .Item(wmicItemIndex_).ExecuteOnDBLClick = True

            '-------------------------------------------------------------------
            wmicItemIndex_ += 1
            '-------------------------------------------------------------------
            globalNextSyntaxPosition_ = wmicSyntaxPosition_

            ReDim Preserve .Item(wmicItemIndex_)

            .Item(wmicItemIndex_).DisplayName = "<Exit<"
            .Item(wmicItemIndex_).FullName = "Exit WMIC"
            .Item(wmicItemIndex_).SyntaxPosition = wmicSyntaxPosition_
            .Item(wmicItemIndex_).Switch = "exit"
            .Item(wmicItemIndex_).Index = wmicItemIndex_
            .Item(wmicItemIndex_).ExecuteOnDBLClick = True


            '-------------------------------------------------------------------
            wmicItemIndex_ += 1
            '-------------------------------------------------------------------
            globalNextSyntaxPosition_ = wmicSyntaxPosition_

            ReDim Preserve .Item(wmicItemIndex_)

            .Item(wmicItemIndex_).DisplayName = "Help"
            .Item(wmicItemIndex_).SyntaxPosition = wmicSyntaxPosition_
            .Item(wmicItemIndex_).Switch = "/?"
            .Item(wmicItemIndex_).Index = wmicItemIndex_
            ' Unlike the Help entries in the leaf lists, this one sets neither IsHelpItem nor a
            ' background colour, and it has no FullName.
            .Item(wmicItemIndex_).ExecuteOnDBLClick = True

            '-------------------------------------------------------------------

            .Count = wmicItemIndex_ + 1

            ' Count is 6, with indexes 0 to 5.
            Return wmicObjColl_

        End With

    End Function

End Module
