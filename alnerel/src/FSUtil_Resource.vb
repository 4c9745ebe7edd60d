''' <summary>
''' Builds the menu of transactional resource manager subcommands: eight entries, each with a
''' display name, a description, a switch string and a child collection from another builder, then a
''' Help entry. globalNextSyntaxPosition_ is shared state here. It is raised once on entry, every
''' entry takes the raised value, child builders run while it is raised, and it is lowered before
''' returning so the caller's level is restored. The item array grows one slot per block with ReDim
''' Preserve. iCount tracks the last used index, and Count is set from it at the end.
''' </summary>
Module FSUtil_Resource
    'subcommand
    Function InitializeFSUtilResourceData() As MyCommandItemCollection
        InitializeFSUtilResourceData = Nothing
        Dim Resource As MyCommandItemCollection
        Resource = New MyCommandItemCollection
        ' iCount starts at -1 so that the first increment yields index 0. After the ninth block it
        ' holds 8, the highest index.
        Dim iCount As Integer = -1

        ' True on this menu. The leaf lists reached from it set this False with IsEndOfBranch
        ' True.
        Resource.ExtractDataOfSelectedItemOnly = True
        ' -1 lies below 0, the first valid index, so it matches no entry.
        Resource.CurrentlySelectedItemIndex = -1

        'synatx level increment
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1


ResourceA:
        iCount = iCount + 1
        ' ReDim Preserve keeps entries 0 to iCount-1 and adds slot iCount. Each block therefore
        ' appends, and the order of the blocks is the order of the Index values.
        ReDim Preserve Resource.Item(iCount)

        Resource.Item(iCount).DisplayName = "Create"

        Resource.Item(iCount).Description = "Create a Secondary Transactional Resource Manager"

        Resource.Item(iCount).Switch = "create"

        ' Every block, Help included, assigns this same raised value, so all sibling entries on
        ' this menu share one position.
        Resource.Item(iCount).SyntaxPosition = globalNextSyntaxPosition_
        Resource.Item(iCount).Index = iCount
        ' Children are built while the level is raised. If globalNextSyntaxPosition_ is n on entry,
        ' these entries take n+1, Start's inputs take n+2 to n+4 and its Help n+5.
        Resource.Item(iCount).SubCommandsCollection = InitializeFSUtilResourceCreateData() 'sub branch file

ResourceB:
        iCount = iCount + 1
        ReDim Preserve Resource.Item(iCount)

        Resource.Item(iCount).DisplayName = "Info"

        Resource.Item(iCount).Description = "Display information relating to a Transactional Resource Manager"

        Resource.Item(iCount).Switch = "info"

        Resource.Item(iCount).SyntaxPosition = globalNextSyntaxPosition_
        Resource.Item(iCount).Index = iCount
        Resource.Item(iCount).SubCommandsCollection = InitializeFSUtilResourceCreateData() 'sub branch file

ResourceC:

        iCount = iCount + 1
        ReDim Preserve Resource.Item(iCount)

        Resource.Item(iCount).DisplayName = "Set Auto Reset"

        Resource.Item(iCount).Description = "Set whether a default Transactional Resource Manager will clean its transactional metadata on next mount"

        Resource.Item(iCount).Switch = "setautoreset"

        Resource.Item(iCount).SyntaxPosition = globalNextSyntaxPosition_
        Resource.Item(iCount).Index = iCount
        Resource.Item(iCount).SubCommandsCollection = InitializeFSUtilResourceSetAutoResetData() 'sub branch file


ResourceD:
        iCount = iCount + 1
        ReDim Preserve Resource.Item(iCount)

        Resource.Item(iCount).DisplayName = "Set Available"

        Resource.Item(iCount).Description = "Set a Transactional Resource Manager to prefer availability over consistency"

        Resource.Item(iCount).Switch = "setavailable"

        Resource.Item(iCount).SyntaxPosition = globalNextSyntaxPosition_
        Resource.Item(iCount).Index = iCount
        Resource.Item(iCount).SubCommandsCollection = InitializeFSUtilResourceCreateData() 'sub branch file


ResourceE:
        iCount = iCount + 1
        ReDim Preserve Resource.Item(iCount)

        Resource.Item(iCount).DisplayName = "Set Consistent"

        Resource.Item(iCount).Description = "Set a Transactional Resource Manager to prefer consistency over availability"

        Resource.Item(iCount).Switch = "setconsistent"

        Resource.Item(iCount).SyntaxPosition = globalNextSyntaxPosition_
        Resource.Item(iCount).Index = iCount
        Resource.Item(iCount).SubCommandsCollection = InitializeFSUtilResourceCreateData() 'sub branch file


ResourceF:
        iCount = iCount + 1
        ReDim Preserve Resource.Item(iCount)

        Resource.Item(iCount).DisplayName = "Set log"

        Resource.Item(iCount).Description = "Change characteristics of a running Transactional Resource Manager"

        Resource.Item(iCount).Switch = "setlog"

        Resource.Item(iCount).SyntaxPosition = globalNextSyntaxPosition_
        Resource.Item(iCount).Index = iCount
        ' InitializeFSUtilResourceSetLogData raises the global again for its own entries and
        ' lowers it before returning. With the level at n+1 here, its entries take n+2, and the
        ' level is back at n+1 for Start, Stop and Help below.
        Resource.Item(iCount).SubCommandsCollection = InitializeFSUtilResourceSetLogData() 'sub branch file


RessourceG:
        iCount = iCount + 1
        ReDim Preserve Resource.Item(iCount)

        Resource.Item(iCount).DisplayName = "Start"

        Resource.Item(iCount).Description = "Start a Transactional Resource Manager"

        Resource.Item(iCount).Switch = "start"

        Resource.Item(iCount).SyntaxPosition = globalNextSyntaxPosition_
        Resource.Item(iCount).Index = iCount
        ' InitializeFSUtilResourceStartData reads the global without changing it. Its positions
        ' are derived from the n+1 in force at this point, not from this entry's SyntaxPosition.
        Resource.Item(iCount).SubCommandsCollection = InitializeFSUtilResourceStartData() 'sub branch file


RessourceH:
        iCount = iCount + 1
        ReDim Preserve Resource.Item(iCount)

        Resource.Item(iCount).DisplayName = "Stop"

        Resource.Item(iCount).Description = "Stop a Transactional Resource Manager"

        Resource.Item(iCount).Switch = "stop"

        Resource.Item(iCount).SyntaxPosition = globalNextSyntaxPosition_
        Resource.Item(iCount).Index = iCount
        Resource.Item(iCount).SubCommandsCollection = InitializeFSUtilResourceCreateData() 'sub branch file


ResourceHelp:
        iCount = iCount + 1
        ReDim Preserve Resource.Item(iCount)

        Resource.Item(iCount).DisplayName = "Help"

        ' Help takes the same position as its siblings. In the leaf lists, by contrast, Help
        ' follows the inputs at the next position.
        Resource.Item(iCount).SyntaxPosition = globalNextSyntaxPosition_

        ' Help has an empty Switch and no child collection, unlike the eight entries before it.
        Resource.Item(iCount).Switch = ""

        Resource.Item(iCount).ExecuteOnDBLClick = True


        ' After this line iCount is 8, so Count becomes 9, one more than the last index.
        Resource.Item(iCount).Index = iCount

        'commands count
        Resource.Count = iCount + 1

        'synatx level decrement
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ - 1

        ' The result is returned after the decrement, so the caller sees the global back at its
        ' entry value. The decrement pairs with the increment at the top; without it, every
        ' builder that runs later would sit one level too deep.
        InitializeFSUtilResourceData = Resource
    End Function

End Module
