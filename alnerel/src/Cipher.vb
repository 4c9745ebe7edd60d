' Builds the option items for the cipher command and returns them as a MyCommandItemCollection.
' The Item array is sized once to 26 slots, each entry is written into the next slot by index, and
' the array is trimmed to the used length after the help entry. Positions come from a local
' counter that starts at a fixed value, not from a shared one, so every call yields positions 2
' through 18. Background colour groups separate the general options (group 1) from the key and
' certificate options (groups 2, 3, 5 and 6).
Option Explicit On

Module Cipher


    Public Function InitializeCipherData() As MyCommandItemCollection

        'Init struct
        InitializeCipherData = New MyCommandItemCollection
        ' This sets a fixed capacity of 26 entries (0 to 25), of which the body fills 17. Writing
        ' more than 26 entries before the trim at the end would throw IndexOutOfRangeException on
        ' assignment.
        ReDim InitializeCipherData.Item(25)
        InitializeCipherData.ExtractDataOfSelectedItemOnly = False
        InitializeCipherData.CurrentlySelectedItemIndex = -1
        InitializeCipherData.IsEndOfBranch = True

        'Declare a temporary object for this function
        Dim iItem As New MyCommandItem

        'Set Values
        Dim i As Integer = -1
        ' SyntaxPos is incremented before each use, so starting at 1 gives the first entry
        ' position 2 and Help position 18.
        Dim SyntaxPos As Integer = 1

        'Main menu

        'Encrypt
        iItem = InitializeMyCommandItem()
        i = i + 1
        SyntaxPos = SyntaxPos + 1
        iItem.Index = i
        iItem.DisplayName = "Encrypt Specified Directories"
        ' Encrypt and Decrypt name each other's switch in ExclusiveList, marking them as
        ' alternatives. Here each name is wrapped in dashes on both sides.
        iItem.ExclusiveList = "-/D-"
        iItem.Switch = "/E"
        iItem.InputControlType = InputControlTypeEnum.CheckBox
        iItem.PermanentBgColor = GlobalItemGroup_1_BackgroundColoR_
        iItem.SyntaxPosition = SyntaxPos
        InitializeCipherData.Item(i) = iItem
        'decrypt
        iItem = InitializeMyCommandItem()
        i = i + 1
        SyntaxPos = SyntaxPos + 1
        iItem.Index = i
        iItem.DisplayName = " Decrypt Specified Directories"
        iItem.ExclusiveList = "-/E-"
        iItem.Switch = "/D"
        iItem.InputControlType = InputControlTypeEnum.CheckBox
        iItem.PermanentBgColor = GlobalItemGroup_1_BackgroundColoR_
        iItem.SyntaxPosition = SyntaxPos
        InitializeCipherData.Item(i) = iItem
        'file name
        iItem = InitializeMyCommandItem()
        i = i + 1
        SyntaxPos = SyntaxPos + 1
        iItem.Index = i
        iItem.DisplayName = "Directory"
        iItem.Switch = "/S:"
        iItem.AutoQuote = True
        ' /S: ends in a colon and this entry concatenates its text value to the preceding text.
        ' /R: and /W: below use the same pairing, and AutoQuote applies to the folder path.
        iItem.ConcatenateTextValueToPrevText = True
        iItem.BrowseDialogType = BrowseDialogTypeStruct.Folder
        iItem.InputControlType = InputControlTypeEnum.TextBox
        iItem.PermanentBgColor = GlobalItemGroup_1_BackgroundColoR_
        iItem.SyntaxPosition = SyntaxPos
        InitializeCipherData.Item(i) = iItem
        'operate on files and directories
        iItem = InitializeMyCommandItem()
        i = i + 1
        SyntaxPos = SyntaxPos + 1
        iItem.Index = i
        iItem.DisplayName = "Operate On Files And Directories"
        iItem.Switch = "/A"
        iItem.InputControlType = InputControlTypeEnum.CheckBox
        iItem.PermanentBgColor = GlobalItemGroup_1_BackgroundColoR_
        iItem.SyntaxPosition = SyntaxPos
        InitializeCipherData.Item(i) = iItem
        'continue on errors
        iItem = InitializeMyCommandItem()
        i = i + 1
        SyntaxPos = SyntaxPos + 1
        iItem.Index = i
        iItem.DisplayName = "Continue On Errors"
        iItem.Switch = "/I"
        iItem.InputControlType = InputControlTypeEnum.CheckBox
        iItem.PermanentBgColor = GlobalItemGroup_1_BackgroundColoR_
        iItem.SyntaxPosition = SyntaxPos
        InitializeCipherData.Item(i) = iItem
        'force operation on all specified objects
        iItem = InitializeMyCommandItem()
        i = i + 1
        SyntaxPos = SyntaxPos + 1
        iItem.Index = i
        iItem.DisplayName = "Force Operation On All Specified Objects"
        iItem.Switch = "/F"
        iItem.InputControlType = InputControlTypeEnum.CheckBox
        iItem.PermanentBgColor = GlobalItemGroup_1_BackgroundColoR_
        iItem.SyntaxPosition = SyntaxPos
        InitializeCipherData.Item(i) = iItem
        'report the most essential information only
        iItem = InitializeMyCommandItem()
        i = i + 1
        SyntaxPos = SyntaxPos + 1
        iItem.Index = i
        iItem.DisplayName = "Report Most Essential Information Only"
        iItem.Switch = "/Q"
        iItem.InputControlType = InputControlTypeEnum.CheckBox
        iItem.PermanentBgColor = GlobalItemGroup_1_BackgroundColoR_
        iItem.SyntaxPosition = SyntaxPos
        InitializeCipherData.Item(i) = iItem
        'display files with hiden/system attributes
        iItem = InitializeMyCommandItem()
        i = i + 1
        SyntaxPos = SyntaxPos + 1
        iItem.Index = i
        iItem.DisplayName = "Display Files With Hidden/System Attributes"
        iItem.Switch = "/H"
        iItem.InputControlType = InputControlTypeEnum.CheckBox
        iItem.PermanentBgColor = GlobalItemGroup_1_BackgroundColoR_
        iItem.SyntaxPosition = SyntaxPos
        InitializeCipherData.Item(i) = iItem
        'path
        iItem = InitializeMyCommandItem()
        i = i + 1
        SyntaxPos = SyntaxPos + 1
        iItem.Index = i
        ' No Switch is assigned here. The entry carries only the folder chosen through the browse
        ' dialog.
        iItem.DisplayName = "Path name"
        iItem.BrowseDialogType = BrowseDialogTypeStruct.Folder
        iItem.InputControlType = InputControlTypeEnum.TextBox
        iItem.PermanentBgColor = GlobalItemGroup_1_BackgroundColoR_
        iItem.SyntaxPosition = SyntaxPos
        InitializeCipherData.Item(i) = iItem
        'create new file encryption key
        iItem = InitializeMyCommandItem()
        i = i + 1
        SyntaxPos = SyntaxPos + 1
        iItem.Index = i
        iItem.DisplayName = "Create New File Encryption Key"
        iItem.Switch = "/K"
        iItem.InputControlType = InputControlTypeEnum.CheckBox
        ' The key-management options move to other colour groups (3 here, then 2, 3, 3, 6, 5 and 5
        ' for the entries that follow) so they stand apart from group 1.
        iItem.PermanentBgColor = GlobalItemGroup_3_BackgroundColoR_
        iItem.SyntaxPosition = SyntaxPos
        InitializeCipherData.Item(i) = iItem
        'generate EFS recovery agent key and certificate
        iItem = InitializeMyCommandItem()
        i = i + 1
        SyntaxPos = SyntaxPos + 1
        iItem.Index = i
        iItem.DisplayName = "Generate EFS Recovery Agent Key And Certificate"
        iItem.Switch = "/R:"
        iItem.AutoQuote = True
        iItem.ConcatenateTextValueToPrevText = True
        ' This entry uses the FileSave browse dialog. /X below uses FileOpen, and the directory
        ' entries use Folder.
        iItem.BrowseDialogType = BrowseDialogTypeStruct.FileSave
        iItem.InputControlType = InputControlTypeEnum.TextBox
        iItem.PermanentBgColor = GlobalItemGroup_2_BackgroundColoR_
        iItem.SyntaxPosition = SyntaxPos
        InitializeCipherData.Item(i) = iItem
        'touch all encrypted files on local drives
        iItem = InitializeMyCommandItem()
        i = i + 1
        SyntaxPos = SyntaxPos + 1
        iItem.Index = i
        iItem.DisplayName = "Touch All Encrypted Files On Local Drives (/U)"
        iItem.Switch = "/U"
        iItem.InputControlType = InputControlTypeEnum.CheckBox
        iItem.PermanentBgColor = GlobalItemGroup_3_BackgroundColoR_
        iItem.SyntaxPosition = SyntaxPos
        InitializeCipherData.Item(i) = iItem
        'prevent keys from bing updated
        iItem = InitializeMyCommandItem()
        i = i + 1
        SyntaxPos = SyntaxPos + 1
        iItem.Index = i
        iItem.DisplayName = "Prevent Keys From Being Updated"
        iItem.Switch = "/N"
        iItem.InputControlType = InputControlTypeEnum.CheckBox
        iItem.PermanentBgColor = GlobalItemGroup_3_BackgroundColoR_
        iItem.SyntaxPosition = SyntaxPos
        InitializeCipherData.Item(i) = iItem
        'remove data from available unused disk space
        iItem = InitializeMyCommandItem()
        i = i + 1
        SyntaxPos = SyntaxPos + 1
        iItem.Index = i
        iItem.DisplayName = "Remove Data From Available Unused Disk Space"
        iItem.Switch = "/W:"
        iItem.AutoQuote = True
        iItem.ConcatenateTextValueToPrevText = True
        iItem.BrowseDialogType = BrowseDialogTypeStruct.Folder
        iItem.InputControlType = InputControlTypeEnum.TextBox
        iItem.PermanentBgColor = GlobalItemGroup_6_BackgroundColoR_
        iItem.SyntaxPosition = SyntaxPos
        InitializeCipherData.Item(i) = iItem
        'Backlup EFS certificate and keys
        iItem = InitializeMyCommandItem()
        i = i + 1
        SyntaxPos = SyntaxPos + 1
        iItem.Index = i
        iItem.DisplayName = "Backup EFS Certificate And Keys (EFS File)"
        iItem.Switch = "/X"
        ' Unlike /S:, /R: and /W:, the colon is not part of Switch here but is held in
        ' TextboxOnlySwitch, while ConcatenateTextValueToPrevText is still set.
        iItem.TextboxOnlySwitch = ":"
        iItem.AutoQuote = True
        iItem.ConcatenateTextValueToPrevText = True
        iItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        iItem.InputControlType = InputControlTypeEnum.TextBox
        iItem.PermanentBgColor = GlobalItemGroup_5_BackgroundColoR_
        iItem.SyntaxPosition = SyntaxPos
        InitializeCipherData.Item(i) = iItem
        'file name
        iItem = InitializeMyCommandItem()
        i = i + 1
        SyntaxPos = SyntaxPos + 1
        iItem.Index = i
        ' Like Path name, this entry has no Switch, and it shares colour group 5 with /X just
        ' above it.
        iItem.DisplayName = "File name"
        iItem.AutoQuote = True
        iItem.BrowseDialogType = BrowseDialogTypeStruct.FileSave
        iItem.InputControlType = InputControlTypeEnum.TextBox
        iItem.PermanentBgColor = GlobalItemGroup_5_BackgroundColoR_
        iItem.SyntaxPosition = SyntaxPos
        InitializeCipherData.Item(i) = iItem

        ' Help is declared with New rather than InitializeMyCommandItem, so it starts from the
        ' type defaults plus the fields set below. It lands at index 16, inside the 26
        ' preallocated slots.
        Dim HelpItem As New MyCommandItem
        'Help
        i = i + 1
        SyntaxPos = SyntaxPos + 1
        HelpItem.Index = i
        HelpItem.DisplayName = "Help"
        HelpItem.Switch = "/?"
        HelpItem.ExecuteOnDBLClick = True
        HelpItem.PermanentBgColor = GlobalHelpItemBackgroundColoR_
        HelpItem.IsHelpItem = True
        HelpItem.SyntaxPosition = SyntaxPos
        InitializeCipherData.Item(i) = HelpItem


        ' ReDim Preserve to i keeps slots 0 through 16 and drops the nine unused ones, so the
        ' array length and Count both end at 17.
        ReDim Preserve InitializeCipherData.Item(i)
        InitializeCipherData.Count = i + 1


    End Function

End Module
