''' <summary>
''' Builds the list of WMIC global switches. Every entry holds the same syntax position, so they are
''' alternatives for one place in the command line.
''' </summary>
Module WMIC_GlobalSwitches

    ''' <summary>
    ''' Each entry except Help hangs its own value list below it. Unlike the leaf lists, this one
    ''' sets ExtractDataOfSelectedItemOnly to True.
    ''' </summary>
    Public Function InitializeWMICGlobalSwitchesData() As MyCommandItemCollection

        ' Called from the WMIC top level right after that level resets the counter to its own
        ' base, so this list's base is one above the top level's. Each block raises the index,
        ' resets the counter, grows the array by one slot and sets that slot's fields. Every block
        ' but Help then attaches the list returned by a child builder.
        Dim wmicGlblSwitchesObjColl_ As MyCommandItemCollection
        With wmicGlblSwitchesObjColl_

            ' IsEndOfBranch is left unassigned here, while leaf lists such as the /user one set it
            ' True.
            .ExtractDataOfSelectedItemOnly = True
            ' -1 is below the first index 0, so no slot is marked as chosen when the list is
            ' built.
            .CurrentlySelectedItemIndex = -1

            ' Begins at -1 so the first increment yields slot 0 and the final Count is the last
            ' index plus one.
            Dim newItemIndex_ As Integer = -1

            '-----------------------------------------------------------
            globalNextSyntaxPosition_ += 1
            ' This level's position is reserved once here, and every entry below gets this same
            ' value.
            Dim sParentSyntaxPosition_ As Integer = globalNextSyntaxPosition_
            '-----------------------------------------------------------
            newItemIndex_ += 1

            ' The counter is reset before each entry so every child builder starts from the same
            ' base. Each builder bumps the counter itself, so without the reset the second child
            ' would number from where the first stopped. With base 5, every child sees 5, bumps it
            ' to 6 and numbers its own entries from 7.
            globalNextSyntaxPosition_ = sParentSyntaxPosition_

            ' Grows the array by one slot and keeps the earlier entries. The fields below are set
            ' on that new slot.
            ReDim Preserve .Item(newItemIndex_)

            .Item(newItemIndex_).DisplayName = "name space"
            .Item(newItemIndex_).FullName = "Path for the namespace the alias operate against"
            ' The reserved base is written, not the live counter, because the child builders move
            ' the counter. A block reading globalNextSyntaxPosition_ after its child call would
            ' get a higher number: after the /user child, for example, it sits one above the base.
            .Item(newItemIndex_).SyntaxPosition = sParentSyntaxPosition_
            ' Every switch in this list starts with a slash, unlike the bare context and exit
            ' words on the level above.
            .Item(newItemIndex_).Switch = "/namespace"
            ' Index comes from the same variable that sized the array, so each entry's Index
            ' equals its slot. Inserting or moving a block renumbers it and every block after it.
            .Item(newItemIndex_).Index = newItemIndex_
            ' The child list is built after the reset above, so its builder starts from the base.
            .Item(newItemIndex_).SubCommandsCollection = InitializeWMICGlobalSwitchesNamespaceData()

            '-----------------------------------------------------------
            newItemIndex_ += 1

            ' From here on each block repeats the first one. Only the text fields and the builder
            ' called on its last line differ, and Help at the end has no builder.
            globalNextSyntaxPosition_ = sParentSyntaxPosition_

            ReDim Preserve .Item(newItemIndex_)

            .Item(newItemIndex_).DisplayName = "role"
            .Item(newItemIndex_).FullName = "Path for the role containing the alias definitions"
            .Item(newItemIndex_).SyntaxPosition = sParentSyntaxPosition_
            .Item(newItemIndex_).Switch = "/role"
            .Item(newItemIndex_).Index = newItemIndex_
            .Item(newItemIndex_).SubCommandsCollection = InitializeWMICGlobalSwitchesRoleData()

            '-----------------------------------------------------------
            newItemIndex_ += 1

            globalNextSyntaxPosition_ = sParentSyntaxPosition_

            ReDim Preserve .Item(newItemIndex_)

            .Item(newItemIndex_).DisplayName = "node"
            .Item(newItemIndex_).FullName = "Servers the alias will operate against"
            .Item(newItemIndex_).SyntaxPosition = sParentSyntaxPosition_
            .Item(newItemIndex_).Switch = "/node"
            .Item(newItemIndex_).Index = newItemIndex_
            .Item(newItemIndex_).SubCommandsCollection = InitializeWMICGlobalSwitchesNodeData()

            '-----------------------------------------------------------
            newItemIndex_ += 1

            globalNextSyntaxPosition_ = sParentSyntaxPosition_

            ReDim Preserve .Item(newItemIndex_)

            .Item(newItemIndex_).DisplayName = "imp level"
            .Item(newItemIndex_).FullName = "Client impersonation level"
            .Item(newItemIndex_).SyntaxPosition = sParentSyntaxPosition_
            .Item(newItemIndex_).Switch = "/implevel"
            .Item(newItemIndex_).Index = newItemIndex_
            .Item(newItemIndex_).SubCommandsCollection = InitializeWMICGlobalSwitchesImpLevelData()

            '-----------------------------------------------------------
            newItemIndex_ += 1

            globalNextSyntaxPosition_ = sParentSyntaxPosition_

            ReDim Preserve .Item(newItemIndex_)

            .Item(newItemIndex_).DisplayName = "auth level"
            .Item(newItemIndex_).FullName = "Client authentication level"
            .Item(newItemIndex_).SyntaxPosition = sParentSyntaxPosition_
            .Item(newItemIndex_).Switch = "/authlevel"
            .Item(newItemIndex_).Index = newItemIndex_
            .Item(newItemIndex_).SubCommandsCollection = InitializeWMICGlobalSwitchesAuthLevelData()

            '-----------------------------------------------------------
            newItemIndex_ += 1

            globalNextSyntaxPosition_ = sParentSyntaxPosition_

            ReDim Preserve .Item(newItemIndex_)

            .Item(newItemIndex_).DisplayName = "locale"
            .Item(newItemIndex_).FullName = "Language ID the client should use"
            .Item(newItemIndex_).SyntaxPosition = sParentSyntaxPosition_
            .Item(newItemIndex_).Switch = "/locale"
            .Item(newItemIndex_).Index = newItemIndex_
            .Item(newItemIndex_).SubCommandsCollection = InitializeWMICGlobalSwitchesLocaleData()

            '-----------------------------------------------------------
            newItemIndex_ += 1

            globalNextSyntaxPosition_ = sParentSyntaxPosition_

            ReDim Preserve .Item(newItemIndex_)

            .Item(newItemIndex_).DisplayName = "privileges"
            .Item(newItemIndex_).FullName = "Enable or disable all privileges"
            .Item(newItemIndex_).SyntaxPosition = sParentSyntaxPosition_
            .Item(newItemIndex_).Switch = "/privileges"
            .Item(newItemIndex_).Index = newItemIndex_
            .Item(newItemIndex_).SubCommandsCollection = InitializeWMICGlobalSwitchesPrivilegesData()

            '-----------------------------------------------------------
            newItemIndex_ += 1

            globalNextSyntaxPosition_ = sParentSyntaxPosition_

            ReDim Preserve .Item(newItemIndex_)

            .Item(newItemIndex_).DisplayName = "trace"
            .Item(newItemIndex_).FullName = "Output debugging information to stderr"
            .Item(newItemIndex_).SyntaxPosition = sParentSyntaxPosition_
            .Item(newItemIndex_).Switch = "/trace"
            .Item(newItemIndex_).Index = newItemIndex_
            ' Seventeen entries carry a child list, but thirteen builders are called: this one
            ' serves /trace, /interactive, /failfast and /aggregate, and the /output one serves
            ' two. Each of the four calls here follows a reset to the same base, so every call
            ' starts from the same counter value.
            .Item(newItemIndex_).SubCommandsCollection = InitializeWMICGlobalSwitchesTraceData()

            '-----------------------------------------------------------
            newItemIndex_ += 1

            globalNextSyntaxPosition_ = sParentSyntaxPosition_

            ReDim Preserve .Item(newItemIndex_)

            .Item(newItemIndex_).DisplayName = "record"
            .Item(newItemIndex_).FullName = "Log all input commands and output"
            .Item(newItemIndex_).SyntaxPosition = sParentSyntaxPosition_
            .Item(newItemIndex_).Switch = "/record"
            .Item(newItemIndex_).Index = newItemIndex_
            .Item(newItemIndex_).SubCommandsCollection = InitializeWMICGlobalSwitchesRecordData()

            '-----------------------------------------------------------
            newItemIndex_ += 1

            globalNextSyntaxPosition_ = sParentSyntaxPosition_

            ReDim Preserve .Item(newItemIndex_)

            .Item(newItemIndex_).DisplayName = "interactive"
            .Item(newItemIndex_).FullName = "Set or reset the interactive mode"
            .Item(newItemIndex_).SyntaxPosition = sParentSyntaxPosition_
            .Item(newItemIndex_).Switch = "/interactive"
            .Item(newItemIndex_).Index = newItemIndex_
            ' /interactive, /failfast and /aggregate reuse the /trace builder, so a change there
            ' changes all four value lists.
            .Item(newItemIndex_).SubCommandsCollection = InitializeWMICGlobalSwitchesTraceData()

            '-----------------------------------------------------------
            newItemIndex_ += 1

            globalNextSyntaxPosition_ = sParentSyntaxPosition_

            ReDim Preserve .Item(newItemIndex_)

            .Item(newItemIndex_).DisplayName = "Fail Fast"
            .Item(newItemIndex_).FullName = "Set or reset the FailFast mode"
            .Item(newItemIndex_).SyntaxPosition = sParentSyntaxPosition_
            .Item(newItemIndex_).Switch = "/failfast"
            .Item(newItemIndex_).Index = newItemIndex_
            .Item(newItemIndex_).SubCommandsCollection = InitializeWMICGlobalSwitchesTraceData()

            '-----------------------------------------------------------
            newItemIndex_ += 1

            globalNextSyntaxPosition_ = sParentSyntaxPosition_

            ReDim Preserve .Item(newItemIndex_)

            .Item(newItemIndex_).DisplayName = "User"
            .Item(newItemIndex_).FullName = "User account to be used during the session"
            .Item(newItemIndex_).SyntaxPosition = sParentSyntaxPosition_
            ' The /user child list puts a ':' switch on its account entry and sets both join flags
            ' there, so the colon and account run on from this /user text.
            .Item(newItemIndex_).Switch = "/user"
            .Item(newItemIndex_).Index = newItemIndex_
            ' The /user builder bumps the counter once and never resets it, so it returns with the
            ' counter one above the base. With base 6, the counter becomes 7, the account takes 8
            ' and Help takes 9. The counter is still 7 when the next block resets it to 6.
            .Item(newItemIndex_).SubCommandsCollection = InitializeWMICGlobalSwitchesUserData()

            '-----------------------------------------------------------
            newItemIndex_ += 1

            globalNextSyntaxPosition_ = sParentSyntaxPosition_

            ReDim Preserve .Item(newItemIndex_)

            .Item(newItemIndex_).DisplayName = "Password"
            .Item(newItemIndex_).FullName = "Password to be used for session login"
            .Item(newItemIndex_).SyntaxPosition = sParentSyntaxPosition_
            .Item(newItemIndex_).Switch = "/password"
            .Item(newItemIndex_).Index = newItemIndex_
            .Item(newItemIndex_).SubCommandsCollection = InitializeWMICGlobalSwitchesPasswordData()

            '-----------------------------------------------------------
            newItemIndex_ += 1

            globalNextSyntaxPosition_ = sParentSyntaxPosition_

            ReDim Preserve .Item(newItemIndex_)

            .Item(newItemIndex_).DisplayName = "output"
            .Item(newItemIndex_).FullName = "output redirection mode"
            .Item(newItemIndex_).SyntaxPosition = sParentSyntaxPosition_
            .Item(newItemIndex_).Switch = "/output"
            .Item(newItemIndex_).Index = newItemIndex_
            ' This builder runs here and again for /append. Both calls follow a reset to the same
            ' base, so they start from the same counter value.
            .Item(newItemIndex_).SubCommandsCollection = InitializeWMICGlobalSwitchesOutputData()

            '-----------------------------------------------------------
            newItemIndex_ += 1

            globalNextSyntaxPosition_ = sParentSyntaxPosition_

            ReDim Preserve .Item(newItemIndex_)

            .Item(newItemIndex_).DisplayName = "append"
            .Item(newItemIndex_).FullName = "  output redirection mode"
            .Item(newItemIndex_).SyntaxPosition = sParentSyntaxPosition_
            .Item(newItemIndex_).Switch = "/append"
            .Item(newItemIndex_).Index = newItemIndex_
            ' /append reuses the /output builder, so both switches get the same value list.
            .Item(newItemIndex_).SubCommandsCollection = InitializeWMICGlobalSwitchesOutputData()

            '-----------------------------------------------------------
            newItemIndex_ += 1

            globalNextSyntaxPosition_ = sParentSyntaxPosition_

            ReDim Preserve .Item(newItemIndex_)

            .Item(newItemIndex_).DisplayName = "aggregate"
            .Item(newItemIndex_).FullName = "Set or reset aggregate mode"
            .Item(newItemIndex_).SyntaxPosition = sParentSyntaxPosition_
            .Item(newItemIndex_).Switch = "/aggregate"
            .Item(newItemIndex_).Index = newItemIndex_
            .Item(newItemIndex_).SubCommandsCollection = InitializeWMICGlobalSwitchesTraceData()

            '-----------------------------------------------------------
            newItemIndex_ += 1

            globalNextSyntaxPosition_ = sParentSyntaxPosition_

            ReDim Preserve .Item(newItemIndex_)

            .Item(newItemIndex_).DisplayName = "authority"
            .Item(newItemIndex_).FullName = " the authority type for the connection"
            .Item(newItemIndex_).SyntaxPosition = sParentSyntaxPosition_
            .Item(newItemIndex_).Switch = "/authority"
            .Item(newItemIndex_).Index = newItemIndex_
            ' Authority is the last entry with a child list. A new switch with a value list goes
            ' above the Help block so Help keeps the last slot.
            .Item(newItemIndex_).SubCommandsCollection = InitializeWMICGlobalSwitchesAuthorityData()


            '-----------------------------------------------------------
            newItemIndex_ += 1

            ' Help builds no child, so this last reset leaves the counter at the base on return.
            ' The caller sees the counter one above where it was before the call.
            globalNextSyntaxPosition_ = sParentSyntaxPosition_

            ReDim Preserve .Item(newItemIndex_)

            .Item(newItemIndex_).DisplayName = "help"
            ' Unlike the top-level Help, this one has a FullName. Like it, this Help sets neither
            ' IsHelpItem nor a background colour, which the leaf lists' Help entries do.
            .Item(newItemIndex_).FullName = "display Usage information"
            .Item(newItemIndex_).SyntaxPosition = sParentSyntaxPosition_
            .Item(newItemIndex_).Switch = "/?"
            .Item(newItemIndex_).Index = newItemIndex_
            ' Only Help sets ExecuteOnDBLClick in this list, and it is the only entry without a
            ' SubCommandsCollection.
            .Item(newItemIndex_).ExecuteOnDBLClick = True

            '-----------------------------------------------------------

            .Count = newItemIndex_ + 1

            ' Count is the last index plus one: 18 entries with indexes 0 to 17.
            Return wmicGlblSwitchesObjColl_

        End With

    End Function

End Module
