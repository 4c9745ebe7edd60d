' Builds the item list for the Windows Script Host command line: one function fills a
' fourteen-slot collection with the script file, the // options, free arguments and a help entry,
' and returns it. Each item's Index equals its array slot, and SyntaxPosition runs 2 through 15 in
' slot order. Options that may not appear together name each other in ExclusiveList, and fields
' left out of an initializer keep their defaults (False, 0 or Nothing).
Imports System.ComponentModel
Imports System.Resources
Imports System.Reflection
Imports System.Threading
Imports Microsoft.Win32

Module Wscript

    Function InitializeWscriptData() As MyCommandItemCollection

        ' New MyCommandItem(13) gives slots 0 through 13, which is the 14 items Count claims. The
        ' list is one flat level, so IsEndOfBranch is True, and -1 means no item starts selected.
        Dim CommandObjectHash As New MyCommandItemCollection With {.Count = 14,
            .Item = New MyCommandItem(13) {},
            .ExtractDataOfSelectedItemOnly = False,
            .IsEndOfBranch = True,
            .CurrentlySelectedItemIndex = -1}

        ' The script file has no Switch, so only its text value enters the command; it is the only
        ' item marked IsRequired and the only one with a browse dialog.
        CommandObjectHash.Item(0) = New MyCommandItem With {.Index = 0,
                .DisplayName = "Script Name.Extension",
                .BrowseDialogType = BrowseDialogTypeStruct.FileOpen,
                .InputControlType = InputControlTypeEnum.TextBox,
                .AutoQuote = True,
                .IsRequired = True,
                .PermanentBgColor = globalItemGroup_3_BackgroundColoR_,
                .SyntaxPosition = 2}


        ' Batch and interactive mode exclude each other: this entry lists "//I-" and item 5 lists
        ' "//B-", so the pair is symmetric and a change to one should be matched in the other.
        CommandObjectHash.Item(1) = New MyCommandItem With {.Index = 1,
                .DisplayName = "Batch Mode",
                .Switch = "//B",
                .ExclusiveList = "//I-",
                .InputControlType = InputControlTypeEnum.CheckBox,
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_,
                .SyntaxPosition = 3}


        CommandObjectHash.Item(2) = New MyCommandItem With {.Index = 2,
                .DisplayName = "Enable Active Debugging",
                .Switch = "//D",
                .InputControlType = InputControlTypeEnum.CheckBox,
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_,
                .SyntaxPosition = 4}


        ' The switches ending in a colon (//E:, //H:, //Job:, //T:) are exactly the items flagged
        ' ConcatenateTextValueToPrevText.
        CommandObjectHash.Item(3) = New MyCommandItem With {.Index = 3,
                .DisplayName = "Use Engine",
                .Switch = "//E:",
                .InputControlType = InputControlTypeEnum.TextBox,
                .ConcatenateTextValueToPrevText = True,
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_,
                .SyntaxPosition = 5}


        ' The initializer only sizes the two-choice combo list; choices and remaining fields are
        ' set on the array element afterwards, which works because Item(4) names the element in
        ' place rather than a copy.
        CommandObjectHash.Item(4) = New MyCommandItem With {.Index = 4,
                .DisplayName = "Default Script Host",
                .Switch = "//H:",
                .InputControlType = InputControlTypeEnum.TextAndComboBox,
                .ComboBoxItems = New MyComboBoxItemsStruct With {.Count = 2,
                    .Item = New MyComboBoxItemStruct(1) {}}}


        CommandObjectHash.Item(4).ComboBoxItems.Item(0).DisplayName = "CScript.exe"
        CommandObjectHash.Item(4).ComboBoxItems.Item(0).Switch = "CScript"


        CommandObjectHash.Item(4).ComboBoxItems.Item(1).DisplayName = "WScript.exe (default)"
        CommandObjectHash.Item(4).ComboBoxItems.Item(1).Switch = "WScript"
        CommandObjectHash.Item(4).ConcatenateTextValueToPrevText = True
        CommandObjectHash.Item(4).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        CommandObjectHash.Item(4).SyntaxPosition = 6


        CommandObjectHash.Item(5) = New MyCommandItem With {.Index = 5,
                .DisplayName = "Interactive Mode",
                .Switch = "//I",
                .ExclusiveList = "//B-",
                .InputControlType = InputControlTypeEnum.CheckBox,
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_,
                .SyntaxPosition = 7}


        CommandObjectHash.Item(6) = New MyCommandItem With {.Index = 6,
                .DisplayName = "Execute WSF Job",
                .Switch = "//Job:",
                .InputControlType = InputControlTypeEnum.TextBox,
                .ConcatenateTextValueToPrevText = True,
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_,
                .SyntaxPosition = 8}


        ' Display Logo and Prevent Logo (item 8) name each other with a trailing minus, the same
        ' mutual pattern as batch and interactive mode.
        CommandObjectHash.Item(7) = New MyCommandItem With {.Index = 7,
                .DisplayName = "Display Logo",
                .Switch = "//Logo",
                .ExclusiveList = "//Nologo-",
                .InputControlType = InputControlTypeEnum.CheckBox,
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_,
                .SyntaxPosition = 9}


        CommandObjectHash.Item(8) = New MyCommandItem With {.Index = 8,
                .DisplayName = "Prevent Logo",
                .Switch = "//Nologo",
                .ExclusiveList = "//Logo-",
                .InputControlType = InputControlTypeEnum.CheckBox,
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_,
                .SyntaxPosition = 10}


        CommandObjectHash.Item(9) = New MyCommandItem With {.Index = 9,
                .DisplayName = "Save Current User's Options",
                .Switch = "//S",
                .InputControlType = InputControlTypeEnum.CheckBox,
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_,
                .SyntaxPosition = 11}


        CommandObjectHash.Item(10) = New MyCommandItem With {.Index = 10,
                .DisplayName = "Timeout (seconds)",
                .Switch = "//T:",
                .InputControlType = InputControlTypeEnum.TextBox,
                .ConcatenateTextValueToPrevText = True,
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_,
                .SyntaxPosition = 12}


        CommandObjectHash.Item(11) = New MyCommandItem With {.Index = 11,
                .DisplayName = "Execute In Debugger",
                .Switch = "//X",
                .InputControlType = InputControlTypeEnum.CheckBox,
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_,
                .SyntaxPosition = 13}


        ' Arguments has no Switch, so like the script name it contributes only its typed text,
        ' after every option by SyntaxPosition 14.
        CommandObjectHash.Item(12) = New MyCommandItem With {.Index = 12,
                .DisplayName = "Arguments",
                .InputControlType = InputControlTypeEnum.TextBox,
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_,
                .SyntaxPosition = 14}


        ' Help sets no InputControlType, leaving it 0, and is the only item with IsHelpItem and
        ' ExecuteOnDBLClick; it takes the last position and its own background colour.
        CommandObjectHash.Item(13) = New MyCommandItem With {.Index = 13,
                .DisplayName = "Help",
                .Switch = "/?",
                .ExecuteOnDBLClick = True,
                .PermanentBgColor = globalHelpItemBackgroundColoR_,
                .IsHelpItem = True,
                .SyntaxPosition = 15}

        Return CommandObjectHash
    End Function


End Module
