' Collects the program's shared declarations in one place: enums for redirection mode and fixed
' slot numbers, value-type structures for command items, list views, search scoring, history trees
' and Win32 window placement, then module-level fields that hold UI state, flags, colors and
' search settings, and two User32 imports. Most collections here follow one pattern: an array
' field paired with a separate Count field. Nothing ties the two together, so code that grows an
' array must update its Count itself. The module is Friend, so its members can be used anywhere in
' the assembly without qualification. Option Compare Text makes the string comparisons in this
' file case-insensitive.
Option Compare Text

Friend Module Declarations

    'Enumerations
    Public Enum OverwriteModeEnum
        ''' <summary>
        ''' ExecuteCMD's redirection: none, a new file ( > ) or appended to a file ( >> ).
        ''' </summary>
        [Default] = 0
        ''' <summary>
        ''' Because Default is 0, an OverwriteModeEnum variable that is never assigned means no
        ''' redirection. The explicit values keep each mode's number fixed even if members are
        ''' reordered.
        ''' </summary>
        New_File_Overwrite = 1
        Append_File = 2
    End Enum

    ''' <summary>
    ''' The value 7 is the last valid slot of the eight-element per-list-view arrays declared below,
    ''' such as globalIndexOfPreviouslySelectedItemInListvieW_ with indexes 0 to 7.
    ''' </summary>
    Public Enum MyListviewIndexes
        ''' <summary>
        ''' The slot of LastCommandsListView in globalListviewArraY_.
        ''' </summary>
        LastCommandsListview = 7
    End Enum

    Public Enum GUIToolS
        ''' <summary>
        ''' The command tree that holds the netsh root whose switch the Netsh config sets.
        ''' </summary>
        showNETSHConfig = 6
    End Enum

    'Structures
    Public Structure TagStruct
        ''' <summary>
        ''' A new TagStruct has MyCommandItemIndex 0, which cannot be told apart from a real index 0
        ''' unless the caller stores a different value.
        ''' </summary>
        Dim MyCommandItemIndex As Integer
    End Structure

    ''' <summary>
    ''' The Shared fields belong to the type, so there is one set of sizes for the whole program
    ''' whatever instance is used. DummyVar is the only instance field, and Visual Basic will not
    ''' compile a Structure that has no instance member.
    ''' </summary>
    Public Structure MyWindowSizesFor
        Public Shared BuilderTab As Integer
        Public Shared ExecutionHistoryTab As Integer
        Public Shared FavoritesTab As Integer
        Public Shared SearchTab As Integer
        Public Shared HelpTab As Integer
        Dim DummyVar As Integer
    End Structure

    ''' <summary>
    ''' Level starts as Nothing, so it must be ReDim'd before elements are stored, and Count must be
    ''' kept in step with it by hand.
    ''' </summary>
    Public Structure MyCommandHistoryBranchStruct
        Dim Level() As alnerel.MyCommandItemCollection
        Dim Syntax As String
        Dim InternalSyntax As String
        Dim Count As Integer
    End Structure
    ''' <summary>
    ''' A tree created with New, as at the two history fields further down, has Branch = Nothing and
    ''' Count = 0. The first branch therefore needs a ReDim (Preserve) before it is written.
    ''' </summary>
    Public Structure MyCommandHistoryTreeStruct
        Dim Branch() As MyCommandHistoryBranchStruct
        Dim Count As Integer
    End Structure

    ''' <summary>
    ''' Inside a Structure, Dim declares a public field. Every flag here starts False, Index and
    ''' QuotingGroup start at 0, and Switch and Text start as Nothing rather than as strings.
    ''' </summary>
    Public Structure CommandStruct
        Dim ForceTextValueColorToSwitchColor As Boolean 'Applicable to command roots, help items and syntax items. Forces the color of the switch to the color of the main text.
        Dim Switch As String
        Dim Text As String
        Dim headeR_ As Boolean
        Dim IsCaseSensitive As Boolean
        Dim Index As Integer
        Dim QuotingGroup As Integer
        Dim IsCommandRoot As Boolean
        Dim IsProCommand As Boolean
        Dim IsPassword As Boolean
        Dim AutoQuote As Boolean
        Dim QuoteWithSwitch As Boolean
        Dim AlwaysQuote As Boolean
        Dim IsListviewItem As Boolean
        Dim AppendToNextText As Boolean
        Dim ConcatenateTextValueToPrevText As Boolean
        Dim ConcatenateSwitchToPrevText As Boolean
    End Structure

    ''' <summary>
    ''' HighlightedItem defaults to 0, which names the first entry of Item_ rather than "none". Any
    ''' code that needs "nothing highlighted" must set its own value.
    ''' </summary>
    Public Structure CommandStructArray
        Dim Item_() As CommandStruct
        Dim Count As Integer
        Dim HighlightedItem As Integer
    End Structure

    ''' <summary>
    ''' Four plain integers let one function hand back several results in a single value. What each
    ''' slot means depends on the function that fills it.
    ''' </summary>
    Public Structure FunctionReturnStruct
        Dim Value1 As Integer
        Dim Value2 As Integer
        Dim Value3 As Integer
        Dim Value4 As Integer
    End Structure

    ''' <summary>
    ''' Color is a structure whose default value equals Color.Empty, so PermanentBgColor reads as
    ''' Color.Empty until it is assigned.
    ''' </summary>
    Public Structure ListviewItemSupplementaryDataStruct
        Dim TextValue As String
        Dim Switch As String
        Dim IsChecked As Boolean
        Dim AutoQuote As Boolean
        Dim SyntaxPosition As Integer
        Dim ExclusiveList As String
        Dim PermanentBgColor As Color
        Dim InputControlType As Integer
    End Structure

    Public Structure ListviewItemSupplementaryDataStructArray
        Dim Item() As ListviewItemSupplementaryDataStruct
        Dim Count As Integer
    End Structure

    ''' <summary>
    ''' Listview_ holds a reference to the control. Copying a MyListview value copies that
    ''' reference, so every copy works on the same ListView, while changes to SelectedOnly or
    ''' ParentCommandName on a copy stay local to that copy.
    ''' </summary>
    Public Structure MyListview
        Dim Listview_ As ListView
        Dim SelectedOnly As Boolean
        Dim SupplementaryDataForItems As alnerel.MyCommandItemCollection
        Dim ParentCommandName As String
    End Structure

    ''' <summary>
    ''' Item and GroupBox are separate arrays and both start as Nothing, so each needs its own ReDim
    ''' before use.
    ''' </summary>
    Public Structure MyListviewCollection
        Dim Item() As MyListview
        Dim Count As Integer
        Dim GroupBox() As GroupBox
    End Structure

    ''' <summary>
    ''' All counters are Integers that start at 0, and IndexOfLevel starts as Nothing. A freshly
    ''' declared result scores zero everywhere until the search code fills it.
    ''' </summary>
    Public Structure SearchResult
        Dim CommandName As String
        Dim Description As String
        Dim FullName As String
        Dim IndexOfLevel() As Integer
        Dim IsDuplicate As Boolean
        Dim NumberOfFullWordsFoudInNamesAndDescription As Integer
        Dim TotalInstancesOfFullWordsFoundInNamesAndDescription As Integer
        Dim NumberOfSuggestedWordsFoundInDisplayNamesAndDescription As Integer
        Dim InstancesOfSuggestedWordsFoundInDisplayNamesAndDescription As Integer
        Dim NumberOfPartialWordsFoudInNamesAndDescription As Integer
        Dim TotalInstancesOfPartialWordsWordsFoundInNamesAndDescription As Integer
        Dim NumberOfPartialSuggestedWordsFoudInNamesAndDescription As Integer
        Dim TotalInstancesOfPartialSuggestedWordsWordsFoundInNamesAndDescription As Integer
        Dim HighestNumberOfFullWordsFoudInNamesAndDescriptionOfAncestors As Integer
        Dim TotalInstancesOfFullWordsFoundInNamesAndDescriptionOfAncestors As Integer
        Dim NumberOfSuggestedWordsFoundInNamesAndDescriptionOfAncestors As Integer
        Dim InstancesOfSuggestedWordsFoundInNamesAndDescriptionOfAncestors As Integer
        Dim HighestNumberOfPartialWordsFoudInNamesAndDescriptionOfAncestors As Integer
        Dim TotalInstancesOfPartialWordsFoundInNamesAndDescriptionOfAncestors As Integer
        Dim NumberOfFullWordsFoudInNamesAndDescriptionOfChildren As Integer
        Dim TotalInstancesOfFullWordsFoundInNamesAndDescriptionOfChildren As Integer
        Dim NumberOfSuggestedWordsFoundInNamesAndDescriptionOfChildren As Integer
        Dim InstancesOfSuggestedWordsFoundInNamesAndDescriptionOfChildren As Integer
        Dim NumberOfPartialWordsFoudInNamesAndDescriptionOfChildren As Integer
        Dim TotalInstancesOfPartialWordsFoundInNamesAndDescriptionOfChildren As Integer
        Dim NumberOfPartialSuggestedWordsFoudInNamesAndDescriptionOfChildren As Integer
        Dim TotalInstancesOfPartialSuggestedWordsFoundInNamesAndDescriptionOfChildren As Integer
        Dim totalFullWordsFoundInComboboxDisplayNamesOfChilderN_ As Integer
        Dim totalInstancesOfFullWordsFoundInComboboxDisplayNamesOfChilderN_ As Integer
        Dim totalFullSuggestedWordsFoundInComboboxDisplayNamesOfChilderN_ As Integer
        Dim totalInstancesOfFullSuggestedWordsFoundInComboboxDisplayNamesOfChilderN_ As Integer
        Dim totalPartialWordsFoundInComboboxDisplayNamesOfChilderN_ As Integer
        Dim totalInstancesOfPartialWordsFoundInComboboxDisplayNamesOfChilderN_ As Integer
        Dim totalPartialSuggestedWordsFoundInComboboxDisplayNamesOfChilderN_ As Integer
        Dim totalInstancesOfPartialSuggestedWordsFoundInComboboxDisplayNamesOfChilderN_ As Integer
        Dim HighestNumberOfFullWordsNextToEachOtherInDisplayNamesAndDescription As Integer
        Dim HighestNumberOfFullWordsInTheSameSentenceOfDisplayNamesAndDescription As Integer
    End Structure

    ''' <summary>
    ''' Count and CountWithoutDuplicates are independent fields. Nothing here derives one from the
    ''' IsDuplicate flags, so whatever code marks duplicates must maintain both.
    ''' </summary>
    Public Structure SearchResultCollection
        Dim Item() As SearchResult
        Dim Count As Integer
        Dim CountWithoutDuplicates As Integer
    End Structure

    ''' <summary>
    ''' Item, ItemIsFound and SuggestedWords are separate arrays, and only Count is stored. Any
    ''' length relation between them is up to the code that fills them.
    ''' </summary>
    Public Structure SearchWordCollection
        Dim Item() As String
        Dim ItemIsFound() As Boolean
        Dim Count As Integer
        Dim SuggestedWords() As String
    End Structure

    ''' <summary>
    ''' Every member is an instance Short field with no initializer. The global of this type is
    ''' declared without assignment, so all nine members read 0 until code sets them.
    ''' </summary>
    Public Structure BrowseDialogTypeStruct
        Dim None As Short
        Dim FileOpen As Short
        Dim FileSave As Short
        Dim Folder As Short
        Dim FileOpen_Folder As Short
        Dim FileSave_Folder As Short
        Dim NicID As Short
        Dim NicName As Short
        Dim Users As Short
    End Structure

    ''' <summary>
    ''' Field order and Integer size match the Win32 RECT layout: four 32-bit values, 16 bytes.
    ''' Visual Basic structures use sequential layout by default, so reordering these fields would
    ''' break the marshaled data.
    ''' </summary>
    Public Structure _RECT
        Dim left As Integer
        Dim top As Integer
        Dim right As Integer
        Dim bottom As Integer
    End Structure
    ''' <summary>
    ''' Matches the Win32 POINT layout, two 32-bit values or 8 bytes. The field order must stay as
    ''' it is.
    ''' </summary>
    Public Structure _POINT
        Dim x As Integer
        Dim y As Integer
    End Structure
    ''' <summary>
    ''' Mirrors WINDOWPLACEMENT: 3 Integers (12 bytes) + two _POINT (16) + one _RECT (16) = 44
    ''' bytes. Win32 expects length to be set to the structure size before GetWindowPlacement is
    ''' called.
    ''' </summary>
    Public Structure _WINPLACEMENT
        Dim length As Integer
        Dim flags As Integer
        Dim showCmd As Integer
        Dim ptMinPosition As _POINT
        Dim ptMaxPosition As _POINT
        Dim rcNormalPosition As _RECT
    End Structure

    Public globalEvaluationSwitcH_ As Boolean = False
    Public globalEvaluationExecutionLimiT_ As Integer = 120
    ''' <summary>
    ''' The message is built once, when the module is initialized, from the limit's value at that
    ''' moment (120). If globalEvaluationExecutionLimiT_ is changed later, this text still shows the
    ''' old number unless it is rebuilt.
    ''' </summary>
    Public globalEvaluationExhaustedMessagE_ As String = "This Freeware version gives you full functionality for " & globalEvaluationExecutionLimiT_ & " executions. You have exhausted your " & globalEvaluationExecutionLimiT_ & " executions. You can continue using most commands though some commands (with gray text) cannot be executed. Please go to www.product-site.example to get the full version."
    Public globalProCommandDisabledForegroundColoR_ As Color = Color.DimGray
    Public globalProCommandSetDeptH_ As Integer = 0

    Public globalExecutionTracingEnableD_ As Boolean = False
    Public globalETIndentationDeptH_ As Integer = 0
    Public globalETIndentationStrinG_ As String = ""
    Public globalETTabStepS_ As Integer = 4
    Public globalExposeAndPopulateOverrideBranchToExposeIsAlreadyInListvieW_ As Boolean = False
    Public globalfirstLauncH_ As Boolean = False
    Public globalCancelCommandSearcH_ As Boolean = False
    Public globalLastCommandsListViewItemCheckedOverridE_ As Boolean = False
    Public globalInputCheckBoxCheckedChangedOverridE_ As Boolean = False
    Public globalEditingFavouriteIteM_ As Boolean = False
    Public globalDisplayingSearchResultS_ As Boolean = False
    Public globalOSNamE_ As String
    Public globalBackForwardNavigationDropdownBackColoR_ As Color = Color.DodgerBlue
    Public globalPromptWindowUseR_ As String
    Public globalLoginFormEnterKeyDown_ As Boolean = False
    ''' <summary>
    ''' Declared without New, so Item and GroupBox are Nothing and Count is 0 until the list views
    ''' are registered.
    ''' </summary>
    Public globalListviewArraY_ As MyListviewCollection
    Public findCommandErrorMessagE_ As String = "Search has reached the end of the supported command list. For the list of supported commands, please refer to the VellaRen helpfile."
    Public globalComboBox1ChangedByUseR_ As Boolean = True
    Public globalMultiInputTextModifiedByUseR_ As Boolean = True
    Public globalMultiInputTextPreviousValuE_ As String = ""
    Public globalCallFromLastListvieW_ As Boolean
    Public globalCallFromResetListVieW_ As Boolean
    Public globalCallFromClearSelecteD_ As Boolean
    Public globalCaptureNavigationHistorY_ As Boolean = True
    Public globalCallFromMultiInputTextChangeD_ As Boolean
    Public globalCallFromComboBox1SelectedIndexChangeD_ As Boolean
    Public globalLastCommandsListviewItemSelectedByUseR_ As Boolean = True
    Public globalLastListviewCurrentlySelectedItemIndeX_ As Integer
    Public LastCommandsListViewItemCustomDatA_ As ListviewItemSupplementaryDataStructArray
    ''' <summary>
    ''' Eight slots, indexes 0 to 7, all starting at -1, which lies outside any valid list index.
    ''' Slot 7 is the one MyListviewIndexes.LastCommandsListview names.
    ''' </summary>
    Public globalIndexOfPreviouslySelectedItemInListvieW_() As Integer = {-1, -1, -1, -1, -1, -1, -1, -1}
    Public globalNoExecutE_ As Boolean
    Public globalLastCommandsListviewDefaultHeighT_ As Integer = 209
    ''' <summary>
    ''' (7) is an upper bound, not a length, so this array also has eight elements. Unlike the
    ''' previous-selection array, its slots start at 0, not -1.
    ''' </summary>
    Public globalIndexOfCurrentlySelectedItemInListvieW_(7) As Integer
    Public globalMultiInputTextKeyDowN_ As Boolean = False
    Public globalInitialInputTextBoxWidtH_ As Integer 'Needs to be set upon popuation of InputControl


    ''' <summary>
    ''' Starts as Nothing and must be ReDim'd before any element is read or written.
    ''' </summary>
    Public myCommandsTreE_() As alnerel.MyCommandItemCollection
    Public globalCurrentMyCommandItemsBrancH_ As alnerel.MyCommandItemCollection
    Public globalCallFromClearAndHideInputControlS_ As Boolean
    Public globalCallFromLastCommandsListViewItemChecked_ As Boolean
    Public globalCallFromExposeAndPopulateNextListvieW_ As Boolean
    Public globalCallFromProcessDependencieS_ As Boolean = False
    Public globalCallFromexExecuteHelP_ As Boolean
    Public globalFalseReturnPresS_ As Boolean = True
    Public globalNavigationHistoryListboxBackDirectioN_ As Boolean
    ''' <summary>
    ''' Created once, when the module initializes. Any control bound to this collection shares the
    ''' same entries.
    ''' </summary>
    Public globalAutocompleteStorE_ As New Windows.Forms.AutoCompleteStringCollection
    Public globalCaptureExecutionHistorY_ As Boolean = True
    Public globalNavigationHistoryEnableD_ As Boolean = True
    Public globalControlsRightmargiN_ As Integer = 8
    Public globalExposingAndPopulatinG_ As Boolean = False
    Public globalPopulatingListvieW_ As Boolean = False
    Public executionTracingTimerCounteR_ As Integer
    Public executionTracingNewlineModificatioN_ As Boolean = False
    Public cmdProcessCreateD_ As Boolean
    Public globalMaximumCommandAndSwitchCounT_ As Integer = 300
    Public globalFileBrowsingMultiSelecT_ As Boolean = False
    Public globalDoingBatchUncheckinG_ As Boolean = False
    Public globalMouseWheelTriggereD_ As Boolean = False
    Public globalCommandBoxItemIsHighlighteD_ As Boolean = False
    ''' <summary>
    ''' SecureString keeps its contents apart from ordinary strings. Characters are added with
    ''' AppendChar, and reading them back needs explicit marshaling.
    ''' </summary>
    Public globalPromptWindowPassworD_ As New Security.SecureString
    Public globalInternalFinalCommandStrinG_ As String
    Public globalExternalFinalCommandStrinG_ As String
    Public globalCallFromLoginForM_ As Boolean = False

    ''' <summary>
    ''' One Process object is created at module initialization and shared module-wide. StartInfo and
    ''' any handlers set on it are seen by every caller that uses this field.
    ''' </summary>
    Public procesS_ As New Process
    Public processOSKeyStringS_ As Boolean = False

    ''' <summary>
    ''' New gives a tree with Count 0 and Branch = Nothing. The execution and navigation trees are
    ''' separate values and never alias each other.
    ''' </summary>
    Public globalExecutionHistoryTreE_ As New MyCommandHistoryTreeStruct
    Public globalNavigationHistoryTreE_ As New MyCommandHistoryTreeStruct

    ''' <summary>
    ''' Both fonts are created once, in the generic sans-serif family at 8 points, and are shared by
    ''' every list view item that uses them.
    ''' </summary>
    Public globalListviewItemRegularFonT_ As New Font(FontFamily.GenericSansSerif, 8, FontStyle.Regular)
    Public globalListviewItemBoldFonT_ As New Font(FontFamily.GenericSansSerif, 8, FontStyle.Bold)

    ''' <summary>
    ''' -1 is outside every array index, so a start of -1 can be told apart from a real position 0
    ''' before any history is recorded.
    ''' </summary>
    Public globalNavigationHistoryPositioN_ As Integer = -1
    Public globalCurrentMyListviewTreeIndeX_ As Integer = -1
    Public globalBrowseFilesOrFolderS_ As Integer = -1
    Public globalCaptureAutocompletE_ As Boolean = False
    Public globalCaptureAutocompletE2_ As Boolean = False
    Public globalEnableSwitchExclusivityProcessinG_ As Boolean = True
    Public globalExecuteHelpOnMouseUP_ As Boolean = False
    Public globalIndexOfPreviouslySelectedItemInLastListvieW_ As Integer = -1
    Public globalProcessingNavigationHistorY_ As Boolean = False
    Public globalprocessSharedItemS_ As Boolean = True
    Public globalProcessAllItemDependencieS_ As Boolean = False
    Public globalProcessSingleItemDependencieS_ As Boolean = False
    Public globalLoadItemDataFromTreeIntoControlS_ As Boolean = False
    Public globalProcessSelectedItemExclusivitY_ As Boolean = False
    Public globalRepopulateLastListvieW_ As Boolean = False
    Public globalUpdateNavigationHistoryControlS_ As Boolean = False
    Public globalProcessAllItemExclusivitY_ As Boolean = False
    Public globalProcessItemsColorS_ As Boolean = False
    Public globalBuildCommandStrinG_ As Boolean = False
    Public globalExecutE_ As Boolean = False
    Public globalMyCIIndexOfPreviouslySelectedItemInLL_ As Integer = -1

    'User-input variables begin
    Public globalReadOnlyItemForegroundColoR_ As Color = Color.White
    Public globalSelectionForegroundColoR_ As Color = Color.White
    Public globalSelectionBackgroundColoR_ As Color = Color.Blue
    Public globalSetItemForegroundColoR_ As Color = Color.Red
    Public globalDisabledItemForegroundColoR_ As Color = Color.Gray
    ''' <summary>
    ''' Color.Empty is the default Color value and has no real color, unlike the named colors around
    ''' it.
    ''' </summary>
    Public globalSetItemBackgroundColoR_ As Color = Color.Empty
    ''' <summary>
    ''' FromArgb with three arguments takes red, green and blue and sets alpha to 255, so this color
    ''' is fully opaque.
    ''' </summary>
    Public globalReadOnlyItemBackgroundColoR_ As Color = Color.FromArgb(0, 90, 0)
    Public globalGUIToolBGColoR_ As Color = Color.FromArgb(215, 235, 169)
    Public globalHelpItemForegroundColoR_ As Color = Color.FromArgb(0, 0, 0)
    Public globalcommandrootForegroundColoR_ As Color = Color.Cyan
    Public globalHighlightedcommandBackgroundColoR_ As Color = Color.Blue
    Public globalHighlightedcommandForegroundColoR_ As Color = Color.White
    Public globalcommandswitchForegroundColoR_ As Color = Color.FromArgb(255, 160, 160)
    'User-input variables end

    Public globalBrowseDialogTypE_ As Declarations.BrowseDialogTypeStruct
    Public globalDHCPServeR_ As String
    Public globalDHCPMscopE_ As String
    Public globalDHCPScopE_ As String
    Public globalNetshRemoteMachinE_ As String

    ''' <summary>
    ''' Declare binds to User32 at run time. Per Win32, the return value tells whether the window
    ''' was visible before the call, not whether the call succeeded.
    ''' </summary>
    Declare Function ShowWindow Lib "User32.dll" (ByVal hWnd As IntPtr, ByVal nCmdShow As Int32) As Boolean
    ''' <summary>
    ''' The structure is passed ByRef, so Windows writes the placement into the caller's variable.
    ''' Its length field must hold 44 before the call.
    ''' </summary>
    Declare Function GetWindowPlacement Lib "User32.dll" (ByVal hWnd As IntPtr, ByRef windowPlacement As _WINPLACEMENT) As Boolean

End Module
