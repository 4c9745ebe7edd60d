' Builds the list of entries for the repadmin /syncall command form. It holds two positional text
' fields, a run of checkbox switches, then the home server, credential and retry entries, and a
' trailing help entry. Each entry comes from Functions.InitializeMyCommandItem and is given its
' display name, switch, control type and colour group. It is then appended by growing the Item
' array by one slot with ReDim Preserve. Two counters run side by side: i gives the array slot and
' Index, and ii gives SyntaxPosition counting up from Declarations.globalNextSyntaxPosition_.
' Count is set last, after the help entry, so it covers every appended slot.
Option Explicit On
Option Strict On


Module RepAdmin_Syncall

    ''' <summary>
    ''' The function name doubles as the return variable: its fields are set directly, and whatever
    ''' it holds at End Function is the result. Nothing here reads input, so each call yields the
    ''' same entries apart from the values taken from Declarations.
    ''' </summary>
    Public Function InitializeRepAdminSyncallData() As alnerel.MyCommandItemCollection
        InitializeRepAdminSyncallData.ExtractDataOfSelectedItemOnly = False
        InitializeRepAdminSyncallData.IsEndOfBranch = True

        ' -1 lies outside the Item array, so no entry starts out selected.
        InitializeRepAdminSyncallData.CurrentlySelectedItemIndex = -1
        Dim c As alnerel.MyCommandItem
        c = Nothing

        Dim i As Integer
        ' i starts one below the first slot, so the increment before each entry makes the first
        ' one 0. After any entry, i is both its Index and its array position.
        i = -1

        Dim ii As Integer
        ' ii runs one ahead of the shared base. With a base of 100, DSA gets SyntaxPosition 101,
        ' Naming Context gets 102 and the retry entry gets 120.
        ii = Declarations.globalNextSyntaxPosition_


        c = Functions.InitializeMyCommandItem()
        i += 1
        ii += 1
        c.Index = i
        c.DisplayName = "DSA"
        ' Only DSA and the password entry are marked required in this list. Naming Context, the
        ' next positional field, is optional.
        c.IsRequired = True
        c.InputControlType = InputControlTypeEnum.TextBox                      'default
        c.PermanentBgColor = Declarations.globalItemGroup_4_BackgroundColoR_
        c.SyntaxPosition = ii
        ' ReDim Preserve grows the array to i + 1 slots while keeping the earlier entries, so slot
        ' i exists before the assignment. The same pair of lines closes every entry below.
        ReDim Preserve InitializeRepAdminSyncallData.Item(i)
        InitializeRepAdminSyncallData.Item(i) = c

        c = Functions.InitializeMyCommandItem()
        i += 1
        ii += 1
        c.Index = i
        c.DisplayName = "Naming Context"
        c.InputControlType = InputControlTypeEnum.TextBox                      'default
        c.PermanentBgColor = Declarations.globalItemGroup_4_BackgroundColoR_
        c.SyntaxPosition = ii
        ReDim Preserve InitializeRepAdminSyncallData.Item(i)
        InitializeRepAdminSyncallData.Item(i) = c

        c = Functions.InitializeMyCommandItem()
        i += 1
        ii += 1
        c.Index = i
        c.DisplayName = "Abort if any server is unavailable"
        ' Switches here differ by case: /a and /A, /i and /I, /p and /P, /q and /Q, and /s and /S
        ' are separate entries. Any lookup or edit must keep the exact case.
        c.Switch = "/a"
        c.InputControlType = InputControlTypeEnum.CheckBox                      'checkbox
        c.PermanentBgColor = Declarations.globalItemGroup_4_BackgroundColoR_
        c.SyntaxPosition = ii
        ReDim Preserve InitializeRepAdminSyncallData.Item(i)
        InitializeRepAdminSyncallData.Item(i) = c

        c = Functions.InitializeMyCommandItem()
        i += 1
        ii += 1
        c.Index = i
        c.DisplayName = "Sync all naming contexts held on home server"
        c.Switch = "/A"
        c.InputControlType = InputControlTypeEnum.CheckBox                      'checkbox
        c.PermanentBgColor = Declarations.globalItemGroup_4_BackgroundColoR_
        c.SyntaxPosition = ii
        ReDim Preserve InitializeRepAdminSyncallData.Item(i)
        InitializeRepAdminSyncallData.Item(i) = c

        c = Functions.InitializeMyCommandItem()
        i += 1
        ii += 1
        c.Index = i
        c.DisplayName = "Identify servers by distinguished name in messages"
        c.Switch = "/d"
        c.InputControlType = InputControlTypeEnum.CheckBox                      'checkbox
        c.PermanentBgColor = Declarations.globalItemGroup_4_BackgroundColoR_
        c.SyntaxPosition = ii
        ReDim Preserve InitializeRepAdminSyncallData.Item(i)
        InitializeRepAdminSyncallData.Item(i) = c

        c = Functions.InitializeMyCommandItem()
        i += 1
        ii += 1
        c.Index = i
        c.DisplayName = "Enterprise/cross sites"
        c.Switch = "/e"
        c.InputControlType = InputControlTypeEnum.CheckBox                      'checkbox
        c.PermanentBgColor = Declarations.globalItemGroup_4_BackgroundColoR_
        c.SyntaxPosition = ii
        ReDim Preserve InitializeRepAdminSyncallData.Item(i)
        InitializeRepAdminSyncallData.Item(i) = c

        c = Functions.InitializeMyCommandItem()
        i += 1
        ii += 1
        c.Index = i
        c.DisplayName = "Print help screen"
        c.Switch = "/h"
        c.InputControlType = InputControlTypeEnum.CheckBox                      'checkbox
        c.PermanentBgColor = Declarations.globalItemGroup_4_BackgroundColoR_
        c.SyntaxPosition = ii
        ReDim Preserve InitializeRepAdminSyncallData.Item(i)
        InitializeRepAdminSyncallData.Item(i) = c

        c = Functions.InitializeMyCommandItem()
        i += 1
        ii += 1
        c.Index = i
        c.DisplayName = "Iterate indefinitely"
        c.Switch = "/i"
        c.InputControlType = InputControlTypeEnum.CheckBox                      'checkbox
        c.PermanentBgColor = Declarations.globalItemGroup_4_BackgroundColoR_
        c.SyntaxPosition = ii
        ReDim Preserve InitializeRepAdminSyncallData.Item(i)
        InitializeRepAdminSyncallData.Item(i) = c

        c = Functions.InitializeMyCommandItem()
        i += 1
        ii += 1
        c.Index = i
        c.DisplayName = "Perform showreps instead of syncing"
        c.Switch = "/I"
        c.InputControlType = InputControlTypeEnum.CheckBox                      'checkbox
        c.PermanentBgColor = Declarations.globalItemGroup_4_BackgroundColoR_
        c.SyntaxPosition = ii
        ReDim Preserve InitializeRepAdminSyncallData.Item(i)
        InitializeRepAdminSyncallData.Item(i) = c

        c = Functions.InitializeMyCommandItem()
        i += 1
        ii += 1
        c.Index = i
        c.DisplayName = "Synchronize adjacent servers only"
        c.Switch = "/j"
        c.InputControlType = InputControlTypeEnum.CheckBox                      'checkbox
        c.PermanentBgColor = Declarations.globalItemGroup_4_BackgroundColoR_
        c.SyntaxPosition = ii
        ReDim Preserve InitializeRepAdminSyncallData.Item(i)
        InitializeRepAdminSyncallData.Item(i) = c

        c = Functions.InitializeMyCommandItem()
        i += 1
        ii += 1
        c.Index = i
        c.DisplayName = "Pause for possible user abort after every message"
        c.Switch = "/p"
        c.InputControlType = InputControlTypeEnum.CheckBox                      'checkbox
        c.PermanentBgColor = Declarations.globalItemGroup_4_BackgroundColoR_
        c.SyntaxPosition = ii
        ReDim Preserve InitializeRepAdminSyncallData.Item(i)
        InitializeRepAdminSyncallData.Item(i) = c

        c = Functions.InitializeMyCommandItem()
        i += 1
        ii += 1
        c.Index = i
        c.DisplayName = "Push changes outward from home server"
        c.Switch = "/P"
        c.InputControlType = InputControlTypeEnum.CheckBox                      'checkbox
        c.PermanentBgColor = Declarations.globalItemGroup_4_BackgroundColoR_
        c.SyntaxPosition = ii
        ReDim Preserve InitializeRepAdminSyncallData.Item(i)
        InitializeRepAdminSyncallData.Item(i) = c

        c = Functions.InitializeMyCommandItem()
        i += 1
        ii += 1
        c.Index = i
        c.DisplayName = "Run in quiet mode"
        c.Switch = "/q"
        c.InputControlType = InputControlTypeEnum.CheckBox                      'checkbox
        c.PermanentBgColor = Declarations.globalItemGroup_4_BackgroundColoR_
        c.SyntaxPosition = ii
        ReDim Preserve InitializeRepAdminSyncallData.Item(i)
        InitializeRepAdminSyncallData.Item(i) = c

        c = Functions.InitializeMyCommandItem()
        i += 1
        ii += 1
        c.Index = i
        c.DisplayName = "Report fatal errors only"
        c.Switch = "/Q"
        c.InputControlType = InputControlTypeEnum.CheckBox                      'checkbox
        c.PermanentBgColor = Declarations.globalItemGroup_4_BackgroundColoR_
        c.SyntaxPosition = ii
        ReDim Preserve InitializeRepAdminSyncallData.Item(i)
        InitializeRepAdminSyncallData.Item(i) = c

        c = Functions.InitializeMyCommandItem()
        i += 1
        ii += 1
        c.Index = i
        c.DisplayName = "Do not synchronize"
        c.Switch = "/s"
        c.InputControlType = InputControlTypeEnum.CheckBox                      'checkbox
        c.PermanentBgColor = Declarations.globalItemGroup_4_BackgroundColoR_
        c.SyntaxPosition = ii
        ReDim Preserve InitializeRepAdminSyncallData.Item(i)
        InitializeRepAdminSyncallData.Item(i) = c

        c = Functions.InitializeMyCommandItem()
        i += 1
        ii += 1
        c.Index = i
        c.DisplayName = "Skip initial server response check"
        c.Switch = "/S"
        c.InputControlType = InputControlTypeEnum.CheckBox                      'checkbox
        c.PermanentBgColor = Declarations.globalItemGroup_4_BackgroundColoR_
        c.SyntaxPosition = ii
        ReDim Preserve InitializeRepAdminSyncallData.Item(i)
        InitializeRepAdminSyncallData.Item(i) = c

        c = Functions.InitializeMyCommandItem()
        i += 1
        ii += 1
        c.Index = i
        c.DisplayName = "Home server DNS name"
        ' The switch ends in a colon and ConcatenateTextValueToPrevText is set, so the entry's
        ' text is joined onto the switch rather than standing apart.
        c.Switch = "/homeserver:"
        c.InputControlType = InputControlTypeEnum.TextAndCheckBox                      'browse without quotes
        c.ConcatenateTextValueToPrevText = True
        ' Colour groups split the form visually: the option checkboxes use group 4, the home
        ' server uses group 1, and the credential and retry entries use group 3.
        c.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        c.SyntaxPosition = ii
        ReDim Preserve InitializeRepAdminSyncallData.Item(i)
        InitializeRepAdminSyncallData.Item(i) = c

        c = Functions.InitializeMyCommandItem()
        i += 1
        ii += 1
        c.Index = i
        c.DisplayName = "Domain\User"
        c.Switch = "/u:"
        c.AutoQuote = True
        ' Groups 5, 6 and 74 are the same numbers given to the user, password and retry entries of
        ' the viewlist form. A value entered under one of these switches can therefore appear
        ' under the matching entry there.
        c.SharedValuesGroupIndex = 5            'to allow the value of a shared values group to appear under multiple items (assigned different command-line switches)
        c.ConcatenateTextValueToPrevText = True
        c.InputControlType = InputControlTypeEnum.TextBox                      'default
        c.BrowseDialogType = Declarations.BrowseDialogTypeStruct.Users
        c.PermanentBgColor = Declarations.globalItemGroup_3_BackgroundColoR_
        c.SyntaxPosition = ii
        ReDim Preserve InitializeRepAdminSyncallData.Item(i)
        InitializeRepAdminSyncallData.Item(i) = c

        c = Functions.InitializeMyCommandItem()
        i += 1
        ii += 1
        c.Index = i
        c.DisplayName = "User's password"
        ' The policy string names the /u: switch of the entry just above, so keep both spellings
        ' identical if either changes. The password is required while the user entry itself is
        ' not.
        c.DependencyPolicies = "/u:^1~2"
        c.Switch = "/pw:"
        c.SharedValuesGroupIndex = 6            'to allow the value of a shared values group to appear under multiple items (assigned different command-line switches)
        c.IsRequired = True
        c.ConcatenateTextValueToPrevText = True
        c.InputControlType = InputControlTypeEnum.TextBox                      'default
        ' This is the only entry in the list whose text is flagged as a password.
        c.IsPassword = True
        c.PermanentBgColor = Declarations.globalItemGroup_3_BackgroundColoR_
        c.SyntaxPosition = ii
        ReDim Preserve InitializeRepAdminSyncallData.Item(i)
        InitializeRepAdminSyncallData.Item(i) = c

        c = Functions.InitializeMyCommandItem()
        i += 1
        ii += 1
        c.Index = i
        c.DisplayName = "Retry failed DC binding"
        c.Switch = "/retry"
        c.InputControlType = InputControlTypeEnum.CheckBox                      'checkbox
        c.SharedValuesGroupIndex = 74            'to allow the value of a shared values group to appear under multiple items (assigned different command-line switches)
        c.PermanentBgColor = Declarations.globalItemGroup_3_BackgroundColoR_
        c.SyntaxPosition = ii
        ReDim Preserve InitializeRepAdminSyncallData.Item(i)
        InitializeRepAdminSyncallData.Item(i) = c

        ' The help entry starts from Nothing instead of Functions.InitializeMyCommandItem. Any
        ' field not set below keeps its type default rather than whatever that helper would set.
        Dim defItem As alnerel.MyCommandItem
        defItem = Nothing
        i += 1
        ' ii is still advanced here, but no later line reads it.
        ii += 1
        defItem.Index = i
        defItem.DisplayName = "Help"
        defItem.Switch = "/help:syncall"
        defItem.ExecuteOnDBLClick = True
        defItem.PermanentBgColor = Declarations.globalHelpItemBackgroundColoR_
        defItem.IsHelpItem = True
        ' Unlike the other entries, help takes the base value itself rather than ii, so its
        ' SyntaxPosition sits one below DSA's. With a base of 100 it gets 100 while DSA has 101.
        defItem.SyntaxPosition = Declarations.globalNextSyntaxPosition_
        ReDim Preserve InitializeRepAdminSyncallData.Item(i)
        InitializeRepAdminSyncallData.Item(i) = defItem

        ' i ends at 20 on the help entry, the last of 21 slots, so Count becomes 21. Any entry
        ' added above help raises both numbers by one.
        InitializeRepAdminSyncallData.Count = i + 1
    End Function
End Module
