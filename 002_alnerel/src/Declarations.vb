Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Text
Imports Microsoft.Win32
Imports System



''' <summary>
''' Process-wide state shared by every form and module. Nothing here is synchronised, so a value
''' written on one thread is read unguarded on any other.
''' </summary>
Module Declarations

  Public SelectedItemIndex As Integer
  Public AlertIdItemIndex As Integer
  Public LibraryCount As Integer
  Public ActiveMediaCount As Integer
  Public DataSetName As String
  ''' <summary>
  ''' This is created when the module is first used, so Flags is never Nothing unless it is
  ''' reassigned.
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
  ''' Only the file name is fixed. ErrorLogFilePath is assigned at run time.
  ''' </summary>
  Public Const ErrorLogFileName As String = "error.log"
  Public ErrorLogFilePath As String
  Public TemporaryFilesFolder As String
  Public globalDateFormat As String

  ''' <summary>
  ''' Colours are plain Integers that the command tables copy into each row's PermanentBgColor when
  ''' the table is built. Assign them before any Initialize...Data call, or those rows keep 0;
  ''' changing them later does not recolour rows already built.
  ''' </summary>
  Public globalItemGroup_1_BackgroundColoR_ As Integer
  Public globalItemGroup_2_BackgroundColoR_ As Integer
  Public globalItemGroup_3_BackgroundColoR_ As Integer
  Public globalItemGroup_4_BackgroundColoR_ As Integer
  Public globalItemGroup_5_BackgroundColoR_ As Integer
  Public globalGroupItemTitleBackColoR_ As Integer
  Public globalItemIsBeingChangedBackColoR_ As Integer
  Public globalGroupOptionalItemTitleBackColoR_ As Integer
  Public globalBackColoR_ As Integer
  Public globalNodeItemBackColoR_ As Integer
  Public globalHelpItemBackgroundColoR_ As Integer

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

  ''' <summary>
  ''' This holds Nothing until it is sized with ReDim.
  ''' </summary>
  Public globalMappedSlotForMountArray() As String
  Public globalMappedSlotCount As Integer
  Public hasEstimatedCapacities As Boolean
  Public isForALLSlotsOnly As Boolean
  Public globalDefaultDateFormat As String
  Public hostWillConfirm As Boolean

  ''' <summary>
  ''' Passed to ShellExecute as nShowCmd.
  ''' </summary>
  Public Const SW_SHOWNORMAL As Short = 1

  ''' <summary>
  ''' The A aliases bind the ANSI entry points, so strings are marshalled as ANSI and characters
  ''' outside the active code page do not survive the call.
  ''' </summary>
  Declare Function ShellExecute Lib "shell32.dll" Alias "ShellExecuteA" (ByVal hwnd As Integer, ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As String, ByVal lpDirectory As String, ByVal nShowCmd As Integer) As Integer
  Declare Function WritePrivateProfileSection Lib "kernel32" Alias "WritePrivateProfileSectionA" (ByVal lpAppName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer
  ''' <summary>
  ''' The key name is typed Int32, so only a number can be passed. A 0 reaches Windows as a null
  ''' key, which deletes the whole section.
  ''' </summary>
  Declare Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As Int32, ByVal lpString As String, ByVal lpFileName As String) As Integer
  ''' <summary>
  ''' The StringBuilder needs at least nSize capacity before the call. The result is a run of
  ''' null-separated names ending in a double null, and the return value counts the characters
  ''' copied without the final null.
  ''' </summary>
  Declare Function GetPrivateProfileSectionNames Lib "kernel32" Alias "GetPrivateProfileSectionNamesA" (ByVal lpReturnedString As System.Text.StringBuilder, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
  ''' <summary>
  ''' The section comes back as null-separated key=value entries, so reading it through
  ''' StringBuilder.ToString stops at the first entry.
  ''' </summary>
  Declare Function GetPrivateProfileSection Lib "kernel32" Alias "GetPrivateProfileSectionA" (ByVal lpAppName As String, ByVal lpReturnedString As System.Text.StringBuilder, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
  Declare Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As System.Text.StringBuilder, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
  ''' <summary>
  ''' These are the same Windows entry points and signatures as the declarations above under
  ''' OS-prefixed names, so both sets behave identically.
  ''' </summary>
  Declare Function OSWritePrivateProfileSection Lib "kernel32" Alias "WritePrivateProfileSectionA" (ByVal lpAppName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer
  Declare Function OSWritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As Int32, ByVal lpString As String, ByVal lpFileName As String) As Integer
  Declare Function OSGetPrivateProfileSectionNames Lib "kernel32" Alias "GetPrivateProfileSectionNamesA" (ByVal lpReturnedString As System.Text.StringBuilder, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
  Declare Function OSGetPrivateProfileSection Lib "kernel32" Alias "GetPrivateProfileSectionA" (ByVal lpAppName As String, ByVal lpReturnedString As System.Text.StringBuilder, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
  Declare Function OSGetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As System.Text.StringBuilder, ByVal nSize As Integer, ByVal lpFileName As String) As Integer

End Module
