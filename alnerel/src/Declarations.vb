' Holds the program-wide state that the forms and command-table builders share: configuration
' strings and flags, background colours copied into command rows, shared drop-down lists,
' enumerations and the characters of the dependency grammar. It also declares ANSI Win32 calls for
' running shell actions and for reading and writing INI files. IncrementComboIndex and
' SetComboBoxData share the private counter comboIndexSteP_. Each new drop-down list must begin
' with IncrementComboIndex(True), and each entry must then use one caller call plus the call
' inside SetComboBoxData, so that an entry's DisplayName and Switch land in the same slot.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Text
Imports Microsoft.Win32
Imports System



Public Module Declarations

  Public SelectedItemIndex As Integer
  Public AlertIdItemIndex As Integer
  Public LibraryCount As Integer
  Public ActiveMediaCount As Integer
  Public DataSetName As String
  ''' <summary>
  ''' Created when the module is first used, so code can read and set its members without creating
  ''' it first.
  ''' </summary>
  Public Flags As New MyFlags
  Public DoNotPromptForUserName As Boolean
  Public LogFilePath As String
  Public LogFileName As String
  Public NBBOutputFilePath As String
  Public DefaultPasswordMapFolder As String
  Public isTapeLogicalLibCapable As Boolean
  Public isDiskLogicalLibCapable As Boolean
  Public isCloudLogicalLibCapable As Boolean
  Public isActive As Boolean
  Public hasActiveTapeMedia As Boolean
  Public isPumpStarted As Boolean
  Public isMSMActive As Boolean
  Public globalStatusMessageLogEnabled As Boolean
  Public WorkFolder As String
  Public AustinThread As System.Threading.Thread
  Public sdtPrompts As System.Globalization.DateTimeFormatInfo
  ''' <summary>
  ''' Fixed file name of the error log; unlike the path fields around it, it cannot change at run
  ''' time.
  ''' </summary>
  Public Const ErrorLogFileName As String = "error.log"
  Public ErrorLogFilePath As String
  Public TemporaryFilesFolder As String
  Public globalDateFormat As String

  ''' <summary>
  ''' Colours that the command tables copy into each row's PermanentBgColor when the table is
  ''' built. Class1.Init assigns them before any Initialize...Data call, or those rows keep
  ''' Color.Empty; changing them later does not recolour rows already built.
  ''' </summary>
  Public globalItemGroup_1_BackgroundColoR_ As Color
  Public globalItemGroup_2_BackgroundColoR_ As Color
  Public globalItemGroup_3_BackgroundColoR_ As Color
  Public globalItemGroup_4_BackgroundColoR_ As Color
  Public globalItemGroup_5_BackgroundColoR_ As Color
  Public globalGroupItemTitleBackColoR_ As Color
  Public globalItemIsBeingChangedBackColoR_ As Color
  Public globalGroupOptionalItemTitleBackColoR_ As Color
  Public globalBackColoR_ As Color
  Public globalNodeItemBackColoR_ As Color
  Public globalHelpItemBackgroundColoR_ As Color

  'Enumerations
  Public Enum InputControlTypeEnum
    ''' <summary>
    ''' Values start at 1, so an item whose control type was never set holds 0, which matches no
    ''' member.
    ''' </summary>
    TextBox = 1
    CheckBox = 2
    CheckBoxAndCombobox = 3
    ComboBox = 4
    TextAndComboBox = 5
    TextAndCheckBox = 6
  End Enum

  ''' <summary>
  ''' One string per Windows version group; the program keeps a single copy of it in osKeyStringS_.
  ''' </summary>
  Public Structure OSKeyStringsStruct
    Dim WindowsVistaHomeEditions As String
    Dim WindowsVistaAllEditions As String
    Dim WindowsServer2003 As String
    Dim WindowsXP As String
    Dim WindowsXP_WindowsServer2003 As String
  End Structure

  Public netshParentIndeX_ As Integer
  Public osKeyStringS_ As OSKeyStringsStruct
  Public yesNoCombO_ As MyComboBoxItemsStruct
  Public helpIteM1_ As New MyCommandItem
  ''' <summary>
  ''' These are the only colours here with initial values; the group colours above stay Color.Empty
  ''' until assigned.
  ''' </summary>
  Public globaldefaultItemForegroundColoR_ As Color = Color.Black
  Public globaldefaultItemBackgroundColoR_ As Color = Color.White

  ''' <summary>
  ''' The syntax position that the next option of a command takes. Root builders set it before
  ''' they call a command's builder, and the builders count it up as they add options.
  ''' </summary>
  Public globalNextSyntaxPosition_ As Integer
  Public globalItemGroup_6_BackgroundColoR_ As Color

  ''' <summary>
  ''' Browse dialog kinds, with the values that the program's Form1_Load gives its own copy.
  ''' </summary>
  Public Enum BrowseDialogTypeStruct As Short
    None = 0
    FileOpen = 1
    FileSave = 2
    Folder = 3
    NicID = 4
    NicName = 5
    FileOpen_Folder = 6
    FileSave_Folder = 7
    Users = 20
  End Enum

  ''' <summary>
  ''' The characters of the DependencyPolicies grammar that the program parses:
  ''' subitem+subitem^codes~codes.
  ''' </summary>
  Public Const BEGIN_EXISTENCE_OR_NONEXISTENCE_CHAR As String = "^"
  Public Const VALUE_OF_DEPENDENT_ITEM_SEPARATOR As String = "~"
  Public Const ADD_DEPENDENT_ITEM_SEPARATOR As String = "+"

  ''' <summary>
  ''' Shared drop-down lists; Class1.Init fills them before any tree is built.
  ''' </summary>
  Public enabledDisabledCombo_ As MyComboBoxItemsStruct
  Public enableDisableCombo_ As MyComboBoxItemsStruct
  Public onOffCombO_ As MyComboBoxItemsStruct
  Public trueFalseCombO_ As MyComboBoxItemsStruct

  ''' <summary>
  ''' Counts half-steps for IncrementComboIndex. The slot it returns is this value divided by two,
  ''' rounded down, so the count must go back to 0 before a new list is filled.
  ''' </summary>
  Private comboIndexSteP_ As Integer

  ''' <summary>
  ''' Gives the slot of the next drop-down entry. Every entry takes two calls, one for its
  ''' DisplayName and one for its Switch, so the slot moves on at every second call; SetComboBoxData
  ''' makes the second call itself. DefaultValue True starts a new list at slot 0 and returns 0.
  ''' ResetCounter does not change the count.
  ''' </summary>
  Public Function IncrementComboIndex(Optional ByVal DefaultValue As Boolean = False, Optional ByVal ResetCounter As Boolean = False) As Integer
    If DefaultValue Then
      comboIndexSteP_ = 0
      Return 0
    End If
    ' Integer division gives the pairing. After a reset, successive calls see steps 0, 1, 2, 3 and
    ' return 0, 0, 1, 1, so two calls share each slot.
    IncrementComboIndex = comboIndexSteP_ \ 2
    comboIndexSteP_ += 1
  End Function

  ''' <summary>
  ''' Puts one entry into slot Index of a drop-down list, growing the list to hold it.
  ''' </summary>
  Public Sub SetComboBoxData(ByRef ComboBoxItems As MyComboBoxItemsStruct, ByVal DataItem As String, ByVal DataValue As String, ByVal Index As Integer)
    ' ReDim Preserve grows the array to Index + 1 elements and keeps the entries already filled.
    ' When Index is below the current length, the array is left as it is.
    If ComboBoxItems.Item Is Nothing OrElse ComboBoxItems.Item.Length <= Index Then ReDim Preserve ComboBoxItems.Item(Index)
    ComboBoxItems.Item(Index).DisplayName = DataItem
    ' The Switch slot comes from the shared counter, not from Index. It matches DisplayName only
    ' while the counter is in step, that is, when the caller's own IncrementComboIndex call
    ' produced Index.
    ComboBoxItems.Item(IncrementComboIndex()).Switch = DataValue
    ' Count follows the highest slot filled plus one. Filling a lower slot later never lowers it:
    ' slots 0 then 2 give Count 3.
    If ComboBoxItems.Count <= Index Then ComboBoxItems.Count = Index + 1
  End Sub

  Public globalAllowCurrencyConversion As Boolean
  Public globalDefaultOnLine As String
  Public globalDefaultReport As String
  Public globalDeviceTypeTape As String
  Public globalDeviceTypeDisk As String
  Public globalDeviceTypeOptical As String
  Public globalDeviceTypeCloud As String
  Public globalDeviceTypeChanger As String
  Public globalDeviceGuid As String
  Public globalSrcResourceId As String
  Public globalCfgFolder As String
  Public globalStandAloneLibraryNode As String
  Public globalChangerGuid As String
  Public globalChangerId As String
  Public globalCntrlPortTCPAddress As String
  Public globalDriveAccessPath As String
  Public globalRequestsPerHour As String
  Public globalAUSTINRecCapacity As String
  Public globalAUSTINPort As String
  Public globalAUSTINDirectory As String
  Public globalAUSTINStager As String
  Public globalTSMAPIPort As String
  Public globalTSMAPIServers As String
  Public globalTSMAPINdmpPort As String
  Public globalTSMAPINdmpServers As String
  Public globalFilesToMigrate As String
  Public globalFilesToMigrateTape As String
  Public globalCustomTarget As String
  Public globalCustomRemoteFolder As String
  Public globalCustomZetaFolder As String
  Public globalArchiveBit As String
  Public globalMigrationFinal As String
  Public globalMigrationAgeFilter As String
  Public globalActiveDrives As String
  Public globalEventId As String
  Public globalActionOnReject As String
  Public globalFileAccessedByApplication As String

  Public globalStageArchiveBit As String
  Public globalStagerAccessFile As String
  Public globalZETASQLPort As String
  Public globalStagerEvent As String
  Public globalStagerEventId As String
  Public globalStagerJobId As String
  Public globalStagerDelete As String
  Public globalMSMServerAddress As String
  Public globalMSMServerPort As String
  Public globalDestinationServer As String
  Public globalProxyServer As String
  Public globalStandOnly As String
  Public globalCloudStandOnly As String

  Public globalDeviceStatus As String
  Public globalAssignedStatus As String
  Public globalDataTransferElementAddress As String
  Public globalImportExportElementAddress As String
  Public globalSlotMap As String
  Public globalDriveMap As String
  Public globalMappedFileRead As Boolean

  Public globalMappedSlotForMountArray() As String
  Public globalMappedSlotCount As Integer
  Public hasEstimatedCapacities As Boolean
  Public isForALLSlotsOnly As Boolean
  Public globalDefaultDateFormat As String
  Public hostWillConfirm As Boolean

  ''' <summary>
  ''' Show-window value passed as nShowCmd to ShellExecute; it asks for the window at its normal
  ''' size and position.
  ''' </summary>
  Public Const SW_SHOWNORMAL As Short = 1

  ''' <summary>
  ''' ANSI ShellExecute from shell32. A return of 32 or less means the action failed; anything above
  ''' 32 means it started.
  ''' </summary>
  Declare Function ShellExecute Lib "shell32.dll" Alias "ShellExecuteA" (ByVal hwnd As Integer, ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As String, ByVal lpDirectory As String, ByVal nShowCmd As Integer) As Integer
  ''' <summary>
  ''' ANSI private-profile (INI) calls from kernel32. Strings pass through the system code page, so
  ''' characters outside it do not survive a write and read back.
  ''' </summary>
  Declare Function WritePrivateProfileSection Lib "kernel32" Alias "WritePrivateProfileSectionA" (ByVal lpAppName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer
  Declare Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As Int32, ByVal lpString As String, ByVal lpFileName As String) As Integer
  ''' <summary>
  ''' Fills the StringBuilder with section names separated by null characters and returns the number
  ''' of characters copied. A result of nSize minus 2 means the buffer was too small.
  ''' </summary>
  Declare Function GetPrivateProfileSectionNames Lib "kernel32" Alias "GetPrivateProfileSectionNamesA" (ByVal lpReturnedString As System.Text.StringBuilder, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
  Declare Function GetPrivateProfileSection Lib "kernel32" Alias "GetPrivateProfileSectionA" (ByVal lpAppName As String, ByVal lpReturnedString As System.Text.StringBuilder, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
  Declare Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As System.Text.StringBuilder, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
  ''' <summary>
  ''' A second set of names for the same kernel32 entry points, with identical signatures, so calls
  ''' through these behave like the ones above.
  ''' </summary>
  Declare Function OSWritePrivateProfileSection Lib "kernel32" Alias "WritePrivateProfileSectionA" (ByVal lpAppName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer
  Declare Function OSWritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As Int32, ByVal lpString As String, ByVal lpFileName As String) As Integer
  Declare Function OSGetPrivateProfileSectionNames Lib "kernel32" Alias "GetPrivateProfileSectionNamesA" (ByVal lpReturnedString As System.Text.StringBuilder, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
  Declare Function OSGetPrivateProfileSection Lib "kernel32" Alias "GetPrivateProfileSectionA" (ByVal lpAppName As String, ByVal lpReturnedString As System.Text.StringBuilder, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
  Declare Function OSGetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As System.Text.StringBuilder, ByVal nSize As Integer, ByVal lpFileName As String) As Integer

End Module
