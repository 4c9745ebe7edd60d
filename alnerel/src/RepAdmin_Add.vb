' Builds the menu tree for the add branch: a two-entry top menu whose entries carry a RepsFrom
' leaf list and a Reps-To leaf list, plus a one-time setup of a shared RPC checkbox. The top
' builder raises globalNextSyntaxPosition_ and calls the leaf builders while it is raised. Each
' leaf builder numbers its items upward from that value in the order they are added, and gives its
' help item the base value itself. The global is therefore state shared between builders, and
' whoever raises it must lower it again. Items are appended by growing the array one slot at a
' time, and Count is set from the final index.
Option Strict On
Option Explicit On
Imports VB = Microsoft.VisualBasic

Module Initialize_RepAdmin_Add_Data
    ''' <summary>
    ''' Worked example: if globalNextSyntaxPosition_ is 4 on entry, it becomes 5, both entries get
    ''' SyntaxPosition 5, each leaf list numbers its items from 6 and gives its help item 5, and the
    ''' global is back at 4 on return.
    ''' </summary>
    Public Function InitializeRepAdminAddData() As MyCommandItemCollection
        Dim CommandItemsCollection2 As New MyCommandItemCollection()

        ' True at this level, while both leaf lists below set it False and mark themselves
        ' IsEndOfBranch.
        CommandItemsCollection2.ExtractDataOfSelectedItemOnly = True

        ' -1 matches no entry index, so nothing starts selected.
        CommandItemsCollection2.CurrentlySelectedItemIndex = -1
        Dim Item2 As MyCommandItem
        Dim ItemIndex As Int32 = -1

        ' Raised before the child lists are built, because each child builder takes
        ' globalNextSyntaxPosition_ as the base for its own positions. It must be lowered again before
        ' returning, or every later menu shifts by one.
        globalNextSyntaxPosition_ += 1

        '     REPSFROM
        Item2 = InitializeMyCommandItem()
        ItemIndex += 1
        Item2.Index = ItemIndex
        Item2.DisplayName = "RepsFrom"
        Item2.Description = "Create a RepsFrom attribute on the destination domain controller for the specified naming context and initiate a replication request."
        Item2.Switch = "/add"
        ' The child list is built here, while the global is still raised; moving this call after
        ' the decrement would shift every position in the child list down by one.
        Item2.SubCommandsCollection = InitializeRepAdminAddRepsFromData()

        ' Same value as the raised global, so this entry and the help item of its child list end
        ' up with one and the same position.
        Item2.SyntaxPosition = globalNextSyntaxPosition_
        ' ReDim Preserve grows the array by one slot and keeps earlier entries; the item must be
        ' stored only after the slot exists.
        ReDim Preserve CommandItemsCollection2.Item(ItemIndex)
        CommandItemsCollection2.Item(ItemIndex) = Item2

        '     REPS-TO
        Item2 = InitializeMyCommandItem()
        ItemIndex += 1
        Item2.Index = ItemIndex
        Item2.DisplayName = "Reps-To"
        Item2.Description = "Create Reps-To attribute on the domain controller for the specified naming context."
        Item2.Switch = "/addrepsto"
        Item2.SubCommandsCollection = InitializeRepAdminAddRepsToData()
        Item2.SyntaxPosition = globalNextSyntaxPosition_
        ReDim Preserve CommandItemsCollection2.Item(ItemIndex)
        CommandItemsCollection2.Item(ItemIndex) = Item2

        ' Two entries, indexes 0 and 1, so Count is 2.
        CommandItemsCollection2.Count = ItemIndex + 1

        globalNextSyntaxPosition_ -= 1

        Return CommandItemsCollection2
    End Function
End Module

Module Initialize_RepAdmin_Add_RepsFrom_Data
    ''' <summary>
    ''' Leaf list for the RepsFrom form: three required positional values, then checkbox flags,
    ''' switch-with-value fields, credentials, retry and help, 16 items in all.
    ''' </summary>
    Public Function InitializeRepAdminAddRepsFromData() As MyCommandItemCollection
        Dim CommandItemsCollection2 As New MyCommandItemCollection()

        CommandItemsCollection2.ExtractDataOfSelectedItemOnly = False
        ' Marks this list as a leaf; no item in it is given a SubCommandsCollection.
        CommandItemsCollection2.IsEndOfBranch = True
        CommandItemsCollection2.CurrentlySelectedItemIndex = -1
        Dim Item2 As MyCommandItem
        Dim ItemIndex As Int32 = -1

        Dim HelpItem As MyCommandItem
        ' Local copy of the base position, so the global is only read here and the caller's
        ' raise-and-lower pairing stays balanced. Each item below adds one before taking its
        ' position, so the first item gets base + 1.
        Dim tmpSyntaxPositioN_ As Int32 = globalNextSyntaxPosition_

        '     NAMING CONTEXT
        Item2 = InitializeMyCommandItem()
        ItemIndex += 1
        ' With a base of 5, naming context gets 6, destination DSA 7 and source DSA 8; the order
        ' of these blocks is the order of the positions, up to retry at 20.
        tmpSyntaxPositioN_ += 1
        Item2.Index = ItemIndex
        Item2.DisplayName = "Naming context"
        Item2.AutoQuote = True
        ' The three positional values have no Switch and are all required and auto-quoted.
        Item2.IsRequired = True
        Item2.InputControlType = InputControlTypeEnum.TextBox
        Item2.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        Item2.SyntaxPosition = tmpSyntaxPositioN_
        ReDim Preserve CommandItemsCollection2.Item(ItemIndex)
        CommandItemsCollection2.Item(ItemIndex) = Item2

        '     DEST DSA
        Item2 = InitializeMyCommandItem()
        ItemIndex += 1
        tmpSyntaxPositioN_ += 1
        Item2.Index = ItemIndex
        Item2.DisplayName = "Destination DSA"
        Item2.AutoQuote = True
        Item2.IsRequired = True
        Item2.InputControlType = InputControlTypeEnum.TextBox
        Item2.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item2.SyntaxPosition = tmpSyntaxPositioN_
        ReDim Preserve CommandItemsCollection2.Item(ItemIndex)
        CommandItemsCollection2.Item(ItemIndex) = Item2

        '     SOURCE DSA
        Item2 = InitializeMyCommandItem()
        ItemIndex += 1
        tmpSyntaxPositioN_ += 1
        Item2.Index = ItemIndex
        Item2.DisplayName = "Source DSA"
        Item2.AutoQuote = True
        Item2.IsRequired = True
        Item2.InputControlType = InputControlTypeEnum.TextBox
        Item2.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item2.SyntaxPosition = tmpSyntaxPositioN_
        ReDim Preserve CommandItemsCollection2.Item(ItemIndex)
        CommandItemsCollection2.Item(ItemIndex) = Item2

        '     QUEUE AND RETURN CONTROL - ASYNCREP
        Item2 = InitializeMyCommandItem()
        ItemIndex += 1
        tmpSyntaxPositioN_ += 1
        Item2.Index = ItemIndex
        Item2.DisplayName = "Queue and return control"
        ' Checkbox items carry a bare switch with no trailing colon and no text value.
        Item2.Switch = "/asyncrep"
        Item2.InputControlType = InputControlTypeEnum.CheckBox
        Item2.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        Item2.SyntaxPosition = tmpSyntaxPositioN_
        ReDim Preserve CommandItemsCollection2.Item(ItemIndex)
        CommandItemsCollection2.Item(ItemIndex) = Item2

        '     ADD BUT DO NOT REPLICATE - SYNCDISABLE
        Item2 = InitializeMyCommandItem()
        ItemIndex += 1
        tmpSyntaxPositioN_ += 1
        Item2.Index = ItemIndex
        Item2.DisplayName = "Add but do not replicate"
        Item2.Switch = "/syncdisable"
        Item2.InputControlType = InputControlTypeEnum.CheckBox
        Item2.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        ' ReDim runs before the position is set here, unlike the other blocks; the order does not
        ' matter because the item is stored only after both.
        ReDim Preserve CommandItemsCollection2.Item(ItemIndex)
        Item2.SyntaxPosition = tmpSyntaxPositioN_
        CommandItemsCollection2.Item(ItemIndex) = Item2

        '     SOURCE DSA DN
        Item2 = InitializeMyCommandItem()
        ItemIndex += 1
        tmpSyntaxPositioN_ += 1
        Item2.Index = ItemIndex
        Item2.DisplayName = "Source DSA DN"
        Item2.Switch = "/dsadn:"
        Item2.AutoQuote = True
        ' Every switch in this list that ends in a colon also sets ConcatenateTextValueToPrevText;
        ' the two go together.
        Item2.ConcatenateTextValueToPrevText = True
        Item2.InputControlType = InputControlTypeEnum.TextBox
        Item2.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item2.SyntaxPosition = tmpSyntaxPositioN_
        ReDim Preserve CommandItemsCollection2.Item(ItemIndex)
        CommandItemsCollection2.Item(ItemIndex) = Item2

        '    TRANSPORT DN
        Item2 = InitializeMyCommandItem()
        ItemIndex += 1
        tmpSyntaxPositioN_ += 1
        Item2.Index = ItemIndex
        Item2.DisplayName = "Transport DN"
        Item2.Switch = "/transportdn:"
        Item2.AutoQuote = True
        Item2.ConcatenateTextValueToPrevText = True
        Item2.InputControlType = InputControlTypeEnum.TextBox
        Item2.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item2.SyntaxPosition = tmpSyntaxPositioN_
        ReDim Preserve CommandItemsCollection2.Item(ItemIndex)
        CommandItemsCollection2.Item(ItemIndex) = Item2

        '    MAIL BASED REPLICATION - MAIL
        Item2 = InitializeMyCommandItem()
        ItemIndex += 1
        tmpSyntaxPositioN_ += 1
        Item2.Index = ItemIndex
        Item2.DisplayName = "Mail based replication"
        Item2.Switch = "/mail"
        Item2.InputControlType = InputControlTypeEnum.CheckBox
        Item2.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        Item2.SyntaxPosition = tmpSyntaxPositioN_
        ReDim Preserve CommandItemsCollection2.Item(ItemIndex)
        CommandItemsCollection2.Item(ItemIndex) = Item2

        '    QUEUE WITHOUT INTERRUPTNG CURRENT REPLICATION AND RETURN CONTROL - ASYNC
        Item2 = InitializeMyCommandItem()
        ItemIndex += 1
        tmpSyntaxPositioN_ += 1
        Item2.Index = ItemIndex
        Item2.DisplayName = "Queue without interruping current replication and return control"
        Item2.Switch = "/async"
        Item2.InputControlType = InputControlTypeEnum.CheckBox
        Item2.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        Item2.SyntaxPosition = tmpSyntaxPositioN_
        ReDim Preserve CommandItemsCollection2.Item(ItemIndex)
        CommandItemsCollection2.Item(ItemIndex) = Item2

        '    READONLY PARTITION - READONLY
        Item2 = InitializeMyCommandItem()
        ItemIndex += 1
        tmpSyntaxPositioN_ += 1
        Item2.Index = ItemIndex
        Item2.DisplayName = "Read-only partition"
        Item2.Switch = "/readonly"
        Item2.InputControlType = InputControlTypeEnum.CheckBox
        Item2.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        Item2.SyntaxPosition = tmpSyntaxPositioN_
        ReDim Preserve CommandItemsCollection2.Item(ItemIndex)
        CommandItemsCollection2.Item(ItemIndex) = Item2

        '    DEST DC IS READ-ONLY - SELSECRETS
        Item2 = InitializeMyCommandItem()
        ItemIndex += 1
        tmpSyntaxPositioN_ += 1
        Item2.Index = ItemIndex
        Item2.DisplayName = "Destination DC is read-only"
        Item2.Switch = "/selsecrets"
        Item2.InputControlType = InputControlTypeEnum.CheckBox
        Item2.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        Item2.SyntaxPosition = tmpSyntaxPositioN_
        ReDim Preserve CommandItemsCollection2.Item(ItemIndex)
        CommandItemsCollection2.Item(ItemIndex) = Item2


        '     HOME SERVER DNS NAME - HOMESERVER
        Item2 = InitializeMyCommandItem()
        ItemIndex += 1
        tmpSyntaxPositioN_ += 1
        Item2.Index = ItemIndex
        Item2.DisplayName = "Home server DNS name"
        ' Unlike /dsadn: and /transportdn:, this switch does not set AutoQuote.
        Item2.Switch = "/homeserver:"
        Item2.InputControlType = InputControlTypeEnum.TextBox
        Item2.ConcatenateTextValueToPrevText = True
        Item2.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item2.SyntaxPosition = tmpSyntaxPositioN_
        ReDim Preserve CommandItemsCollection2.Item(ItemIndex)
        CommandItemsCollection2.Item(ItemIndex) = Item2


        '    Domain\User Name
        Item2 = InitializeMyCommandItem()
        ItemIndex += 1
        tmpSyntaxPositioN_ += 1
        Item2.Index = ItemIndex
        Item2.DisplayName = "Domain\User"
        Item2.Switch = "/u:"
        Item2.AutoQuote = True
        ' The same group numbers 5, 6 and 74 are given to the matching items in the Reps-To list.
        Item2.SharedValuesGroupIndex = 5
        Item2.ConcatenateTextValueToPrevText = True
        Item2.InputControlType = InputControlTypeEnum.TextBox
        Item2.BrowseDialogType = BrowseDialogTypeStruct.Users
        Item2.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        Item2.SyntaxPosition = tmpSyntaxPositioN_
        ReDim Preserve CommandItemsCollection2.Item(ItemIndex)
        CommandItemsCollection2.Item(ItemIndex) = Item2

        '     User's password
        Item2 = InitializeMyCommandItem()
        ItemIndex += 1
        tmpSyntaxPositioN_ += 1
        Item2.Index = ItemIndex
        Item2.DisplayName = "User's password"
        Item2.DependencyPolicies = "/u:^1~2"
        Item2.Switch = "/pw:"
        Item2.SharedValuesGroupIndex = 6
        ' IsRequired is set on the password but not on the user name above it.
        Item2.IsRequired = True
        Item2.ConcatenateTextValueToPrevText = True
        Item2.InputControlType = InputControlTypeEnum.TextBox
        Item2.IsPassword = True
        Item2.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        Item2.SyntaxPosition = tmpSyntaxPositioN_
        ReDim Preserve CommandItemsCollection2.Item(ItemIndex)
        CommandItemsCollection2.Item(ItemIndex) = Item2

        '    RETRY - /RETRY
        Item2 = InitializeMyCommandItem()
        ItemIndex += 1
        tmpSyntaxPositioN_ += 1
        Item2.Index = ItemIndex
        Item2.DisplayName = "Retry failed DC binding"
        Item2.Switch = "/retry"
        Item2.InputControlType = InputControlTypeEnum.CheckBox
        Item2.SharedValuesGroupIndex = 74
        Item2.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        Item2.SyntaxPosition = tmpSyntaxPositioN_
        ReDim Preserve CommandItemsCollection2.Item(ItemIndex)
        CommandItemsCollection2.Item(ItemIndex) = Item2


        '    HELP
        HelpItem = New MyCommandItem
        ItemIndex += 1
        tmpSyntaxPositioN_ += 1
        HelpItem.Index = ItemIndex
        HelpItem.DisplayName = "Help"
        HelpItem.Switch = "/help:add"
        HelpItem.ExecuteOnDBLClick = True
        HelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        HelpItem.IsHelpItem = True
        ' Uses the base value, not tmpSyntaxPositioN_: with a base of 5 the help item gets 5,
        ' while retry, the item before it, gets 20.
        HelpItem.SyntaxPosition = globalNextSyntaxPosition_
        ReDim Preserve CommandItemsCollection2.Item(ItemIndex)
        CommandItemsCollection2.Item(ItemIndex) = HelpItem

        ' Sixteen items, indexes 0 to 15, so Count is 16.
        CommandItemsCollection2.Count = ItemIndex + 1


        Return CommandItemsCollection2
    End Function
End Module

Module Initialize_RepAdmin_Add_RepsTo_Data
    ''' <summary>
    ''' Leaf list for the Reps-To form: four required positional values, then the read-only flag,
    ''' home server, credentials, retry and help, 10 items in all, numbered by the same rule as the
    ''' RepsFrom list.
    ''' </summary>
    Public Function InitializeRepAdminAddRepsToData() As MyCommandItemCollection
        Dim CommandItemsCollection2 As New MyCommandItemCollection()

        CommandItemsCollection2.ExtractDataOfSelectedItemOnly = False
        CommandItemsCollection2.IsEndOfBranch = True
        CommandItemsCollection2.CurrentlySelectedItemIndex = -1
        Dim Item2 As MyCommandItem
        Dim ItemIndex As Int32 = -1

        Dim HelpItem As MyCommandItem
        ' Local copy of the base; the global is read but never changed here.
        Dim tmpSyntaxPositioN_ As Int32 = globalNextSyntaxPosition_

        '     NAMING CONTEXT
        Item2 = InitializeMyCommandItem()
        ItemIndex += 1
        ' With a base of 5: naming context 6, DSA 7, Reps to DSA 8, Reps to DSA GUID 9, and so on
        ' up to retry at 14.
        tmpSyntaxPositioN_ += 1
        Item2.Index = ItemIndex
        Item2.DisplayName = "Naming context"
        Item2.AutoQuote = True
        Item2.IsRequired = True
        Item2.InputControlType = InputControlTypeEnum.TextBox
        Item2.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        Item2.SyntaxPosition = tmpSyntaxPositioN_
        ReDim Preserve CommandItemsCollection2.Item(ItemIndex)
        CommandItemsCollection2.Item(ItemIndex) = Item2

        '     DSA
        Item2 = InitializeMyCommandItem()
        ItemIndex += 1
        tmpSyntaxPositioN_ += 1
        Item2.Index = ItemIndex
        Item2.DisplayName = "DSA"
        Item2.AutoQuote = True
        Item2.IsRequired = True
        Item2.InputControlType = InputControlTypeEnum.TextBox
        Item2.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item2.SyntaxPosition = tmpSyntaxPositioN_
        ReDim Preserve CommandItemsCollection2.Item(ItemIndex)
        CommandItemsCollection2.Item(ItemIndex) = Item2


        '     REPS TO DSA
        Item2 = InitializeMyCommandItem()
        ItemIndex += 1
        tmpSyntaxPositioN_ += 1
        Item2.Index = ItemIndex
        Item2.DisplayName = "Reps to DSA"
        Item2.AutoQuote = True
        ' All four positional values have no Switch and are required and auto-quoted.
        Item2.IsRequired = True
        Item2.InputControlType = InputControlTypeEnum.TextBox
        Item2.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item2.SyntaxPosition = tmpSyntaxPositioN_
        ReDim Preserve CommandItemsCollection2.Item(ItemIndex)
        CommandItemsCollection2.Item(ItemIndex) = Item2

        '     REPS TO DSA GUID
        Item2 = InitializeMyCommandItem()
        ItemIndex += 1
        tmpSyntaxPositioN_ += 1
        Item2.Index = ItemIndex
        Item2.DisplayName = "Reps to DSA GUID"
        Item2.AutoQuote = True
        Item2.IsRequired = True
        Item2.InputControlType = InputControlTypeEnum.TextBox
        Item2.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item2.SyntaxPosition = tmpSyntaxPositioN_
        ReDim Preserve CommandItemsCollection2.Item(ItemIndex)
        CommandItemsCollection2.Item(ItemIndex) = Item2

        '    DEST DC IS READ-ONLY - SELSECRETS
        Item2 = InitializeMyCommandItem()
        ItemIndex += 1
        tmpSyntaxPositioN_ += 1
        Item2.Index = ItemIndex
        Item2.DisplayName = "Destination DC is read-only"
        Item2.Switch = "/selsecrets"
        Item2.InputControlType = InputControlTypeEnum.CheckBox
        Item2.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        Item2.SyntaxPosition = tmpSyntaxPositioN_
        ReDim Preserve CommandItemsCollection2.Item(ItemIndex)
        CommandItemsCollection2.Item(ItemIndex) = Item2

        '     HOME SERVER DNS NAME - HOMESERVER
        Item2 = InitializeMyCommandItem()
        ItemIndex += 1
        tmpSyntaxPositioN_ += 1
        Item2.Index = ItemIndex
        Item2.DisplayName = "Home server DNS name"
        Item2.Switch = "/homeserver:"
        Item2.InputControlType = InputControlTypeEnum.TextBox
        ' Set on each switch here that ends in a colon: /homeserver:, /u: and /pw:.
        Item2.ConcatenateTextValueToPrevText = True
        Item2.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item2.SyntaxPosition = tmpSyntaxPositioN_
        ReDim Preserve CommandItemsCollection2.Item(ItemIndex)
        CommandItemsCollection2.Item(ItemIndex) = Item2

        '    Domain\User Name
        Item2 = InitializeMyCommandItem()
        ItemIndex += 1
        tmpSyntaxPositioN_ += 1
        Item2.Index = ItemIndex
        Item2.DisplayName = "Domain\User"
        Item2.Switch = "/u:"
        Item2.AutoQuote = True
        Item2.SharedValuesGroupIndex = 5
        Item2.ConcatenateTextValueToPrevText = True
        Item2.InputControlType = InputControlTypeEnum.TextBox
        Item2.BrowseDialogType = BrowseDialogTypeStruct.Users
        Item2.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        Item2.SyntaxPosition = tmpSyntaxPositioN_
        ReDim Preserve CommandItemsCollection2.Item(ItemIndex)
        CommandItemsCollection2.Item(ItemIndex) = Item2

        '     User's password
        Item2 = InitializeMyCommandItem()
        ItemIndex += 1
        tmpSyntaxPositioN_ += 1
        Item2.Index = ItemIndex
        Item2.DisplayName = "User's password"
        Item2.DependencyPolicies = "/u:^1~2"
        Item2.Switch = "/pw:"
        Item2.SharedValuesGroupIndex = 6
        ' IsRequired is set on the password but not on the user name above it.
        Item2.IsRequired = True
        Item2.ConcatenateTextValueToPrevText = True
        Item2.InputControlType = InputControlTypeEnum.TextBox
        Item2.IsPassword = True
        Item2.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        Item2.SyntaxPosition = tmpSyntaxPositioN_
        ReDim Preserve CommandItemsCollection2.Item(ItemIndex)
        CommandItemsCollection2.Item(ItemIndex) = Item2

        '    RETRY - /RETRY
        Item2 = InitializeMyCommandItem()
        ItemIndex += 1
        tmpSyntaxPositioN_ += 1
        Item2.Index = ItemIndex
        Item2.DisplayName = "Retry failed DC binding"
        Item2.Switch = "/retry"
        Item2.InputControlType = InputControlTypeEnum.CheckBox
        Item2.SharedValuesGroupIndex = 74
        Item2.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        Item2.SyntaxPosition = tmpSyntaxPositioN_
        ReDim Preserve CommandItemsCollection2.Item(ItemIndex)
        CommandItemsCollection2.Item(ItemIndex) = Item2

        '    HELP
        HelpItem = New MyCommandItem
        ItemIndex += 1
        tmpSyntaxPositioN_ += 1
        HelpItem.Index = ItemIndex
        HelpItem.DisplayName = "Help"
        HelpItem.Switch = "/help:addrepsto"
        HelpItem.ExecuteOnDBLClick = True
        HelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        HelpItem.IsHelpItem = True
        ' Base value again, so with a base of 5 help sits at 5, below every other item in this
        ' list.
        HelpItem.SyntaxPosition = globalNextSyntaxPosition_
        ReDim Preserve CommandItemsCollection2.Item(ItemIndex)
        CommandItemsCollection2.Item(ItemIndex) = HelpItem

        ' Ten items, indexes 0 to 9, so Count is 10.
        CommandItemsCollection2.Count = ItemIndex + 1

        Return CommandItemsCollection2
    End Function
End Module

Module _RepAdmin_RPC_Shared_Switch
    ''' <summary>
    ''' Fills shared slot 7 on the first call only and returns that slot on every call. Because of
    ''' the Static flag, calling this again does not reset fields that were changed after the first
    ''' call.
    ''' </summary>
    Public Function InitializeRepAdminRPCSharedSwitchData() As MyCommandItem
        ' Static keeps the flag across calls for the life of the process.
        Static IsFirstRun As Boolean = True
        If IsFirstRun = True Then
            MyCommandItem.SharedItems.Item(7).Index = 2
            MyCommandItem.SharedItems.Item(7).DisplayName = ("RPC")
            MyCommandItem.SharedItems.Item(7).Switch = ("/rpc")
            ' The group index equals the slot number, 7.
            MyCommandItem.SharedItems.Item(7).SharedValuesGroupIndex = 7
            MyCommandItem.SharedItems.Item(7).InputControlType = InputControlTypeEnum.CheckBox
            MyCommandItem.SharedItems.Item(7).PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            ' A fixed position, not derived from globalNextSyntaxPosition_. It does not move when
            ' menus are nested.
            MyCommandItem.SharedItems.Item(7).SyntaxPosition = 22
            IsFirstRun = False
        End If
        Return MyCommandItem.SharedItems.Item(7)
    End Function


End Module
