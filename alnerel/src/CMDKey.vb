' Builds the list of option items that describe the cmdkey command line and returns them as a
' MyCommandItemCollection. Each entry starts from InitializeMyCommandItem, has its fields filled
' in, and is appended by growing the Item array one slot at a time. The variable i tracks the last
' index used, and SyntaxPos gives each entry the next position. The shared counter
' globalNextSyntaxPosition_ is advanced once at the start of each call, so the positions handed
' out depend on its value at that moment.
Option Explicit On

Module CMDKey

    Public Function InitializeCMDKeyData() As MyCommandItemCollection

        Dim iItem As New MyCommandItem

        'Init struct
        InitializeCMDKeyData = New MyCommandItemCollection
        InitializeCMDKeyData.ExtractDataOfSelectedItemOnly = False
        InitializeCMDKeyData.IsEndOfBranch = True
        ' -1 stands for no selection, because 0 would already point at the first entry.
        InitializeCMDKeyData.CurrentlySelectedItemIndex = -1

        'Set Values
        Dim i As Integer = -1
        ' The global advances by exactly one and becomes this call's base. If it was 0, it becomes
        ' 1, and the seven entries below take positions 2 through 8, while the global itself stays
        ' at 1.
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
        Dim SyntaxPos As Integer = globalNextSyntaxPosition_

        'add / delete / list
        iItem = InitializeMyCommandItem()
        ' i starts at -1 so that the first increment yields index 0. Every entry repeats the same
        ' pair of increments, which keeps Index, array slot and SyntaxPosition in step.
        i = i + 1
        SyntaxPos = SyntaxPos + 1
        iItem.Index = i
        iItem.DisplayName = "add / delete / list"
        iItem.ForceTextValueColorToSwitchColor = True
        iItem.InputControlType = InputControlTypeEnum.ComboBox
        iItem.IsRequired = True

        'When Adding A Combobox Item, Always make sure the the Combobox item's SyntaxIndex (3rd param) is unique
        IncrementComboIndex(True, True)
        SetComboBoxData(iItem.ComboBoxItems, "Add a user name and password to the list", "/add", IncrementComboIndex(False, False))
        SetComboBoxData(iItem.ComboBoxItems, "Add generic credentials to the list", "/generic", IncrementComboIndex(False, False))
        SetComboBoxData(iItem.ComboBoxItems, "Delete a user name and password from the list", "/delete", IncrementComboIndex(False, False))
        SetComboBoxData(iItem.ComboBoxItems, "Display the list of stored user names and credentials", "/list", IncrementComboIndex(False, False))

        iItem.PermanentBgColor = GlobalItemGroup_1_BackgroundColoR_
        iItem.SyntaxPosition = SyntaxPos

        ' ReDim Preserve grows the array to i + 1 slots and keeps the earlier entries. The slot
        ' must exist before the assignment below, or that assignment throws
        ' IndexOutOfRangeException.
        ReDim Preserve InitializeCMDKeyData.Item(i)
        InitializeCMDKeyData.Item(i) = iItem

        'target name
        iItem = InitializeMyCommandItem()
        i = i + 1
        SyntaxPos = SyntaxPos + 1
        iItem.Index = i
        iItem.DisplayName = "target name"
        iItem.Switch = ":"
        ' The dependency and exclusive strings refer to other entries by their switch text (/list,
        ' /add, /generic, /delete, /ras), so renaming a switch anywhere in this list means editing
        ' these strings too.
        iItem.DependencyPolicies = "/list^14~2,/add^13~2,/generic^13~2,/delete^1~2,/ras^4~0"
        iItem.ExclusiveList = "/ras-"
        iItem.InputControlType = InputControlTypeEnum.TextBox
        iItem.IsRequired = True
        iItem.AutoQuote = True
        iItem.ConcatenateTextValueToPrevText = True
        iItem.ConcatenateSwitchToPrevText = True
        iItem.PermanentBgColor = GlobalItemGroup_1_BackgroundColoR_
        iItem.SyntaxPosition = SyntaxPos
        ReDim Preserve InitializeCMDKeyData.Item(i)
        InitializeCMDKeyData.Item(i) = iItem


        'delete RAS credentials
        iItem = InitializeMyCommandItem()
        i = i + 1
        SyntaxPos = SyntaxPos + 1
        iItem.Index = i
        iItem.DisplayName = "delete RAS credentials"
        iItem.Switch = "/ras"
        iItem.DependencyPolicies = "/delete^1~2,:^4~0"
        ' The /ras entry and the target name entry (":") each name the other's switch in
        ' ExclusiveList, so the two are set up as a pair.
        iItem.ExclusiveList = ":-"
        iItem.InputControlType = InputControlTypeEnum.CheckBox
        iItem.IsRequired = True
        iItem.AutoQuote = True
        iItem.PermanentBgColor = GlobalItemGroup_1_BackgroundColoR_
        iItem.SyntaxPosition = SyntaxPos
        ReDim Preserve InitializeCMDKeyData.Item(i)
        InitializeCMDKeyData.Item(i) = iItem


        'Retrieve credential from smart card
        iItem = InitializeMyCommandItem()
        i = i + 1
        SyntaxPos = SyntaxPos + 1
        iItem.Index = i
        iItem.DisplayName = "Retrieve credential from smart card"
        iItem.Switch = "/smartcard"
        iItem.DependencyPolicies = "/add^1~2,/generic^1~2,/user:^4~0"
        iItem.ExclusiveList = "/user:-"
        iItem.InputControlType = InputControlTypeEnum.CheckBox
        iItem.IsRequired = True
        iItem.AutoQuote = True
        iItem.PermanentBgColor = GlobalItemGroup_1_BackgroundColoR_
        iItem.SyntaxPosition = SyntaxPos
        ReDim Preserve InitializeCMDKeyData.Item(i)
        InitializeCMDKeyData.Item(i) = iItem

        'user name
        iItem = InitializeMyCommandItem()
        i = i + 1
        SyntaxPos = SyntaxPos + 1
        iItem.Index = i
        iItem.DisplayName = "user name"
        iItem.Switch = "/user:"
        iItem.DependencyPolicies = "/add^1~2,/generic^1~2,/smartcard^4~0"
        ' The /smartcard entry and the /user: entry list each other in ExclusiveList, the same
        ' pairing used for /ras and target name.
        iItem.ExclusiveList = "/smartcard-"
        iItem.InputControlType = InputControlTypeEnum.TextBox
        iItem.IsRequired = True
        iItem.AutoQuote = True
        iItem.ConcatenateTextValueToPrevText = True
        iItem.PermanentBgColor = GlobalItemGroup_1_BackgroundColoR_
        iItem.SyntaxPosition = SyntaxPos
        ReDim Preserve InitializeCMDKeyData.Item(i)
        InitializeCMDKeyData.Item(i) = iItem

        'password
        iItem = InitializeMyCommandItem()
        i = i + 1
        SyntaxPos = SyntaxPos + 1
        iItem.Index = i
        iItem.DisplayName = "password"
        iItem.Switch = "/pass"
        iItem.DependencyPolicies = "/add^1~2,/generic^1~2"
        iItem.TextboxOnlySwitch = ":"
        iItem.InputControlType = InputControlTypeEnum.TextBox
        iItem.IsPassword = True
        iItem.AutoQuote = True
        iItem.PermanentBgColor = GlobalItemGroup_1_BackgroundColoR_
        iItem.SyntaxPosition = SyntaxPos
        ReDim Preserve InitializeCMDKeyData.Item(i)
        InitializeCMDKeyData.Item(i) = iItem

        'Help        
        Dim HelpItem As New MyCommandItem
        i = i + 1
        SyntaxPos = SyntaxPos + 1
        HelpItem.Index = i
        HelpItem.DisplayName = "Help"
        HelpItem.Switch = "/?"
        HelpItem.ExecuteOnDBLClick = True
        HelpItem.PermanentBgColor = GlobalHelpItemBackgroundColoR_
        HelpItem.IsHelpItem = True
        HelpItem.SyntaxPosition = SyntaxPos
        ReDim Preserve InitializeCMDKeyData.Item(i)
        InitializeCMDKeyData.Item(i) = HelpItem


        ' Count is one more than the last index, so it equals the array length. With seven
        ' entries, i ends at 6 and Count is 7.
        InitializeCMDKeyData.Count = i + 1
    End Function

End Module
