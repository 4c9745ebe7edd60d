Option Strict On
Option Explicit On

Imports Microsoft.Win32

'8dot3name attribute
'*************************
'Selects the various options for generation or stripping of short names pertaining to shell and usability compatibility

'parameters:
'  query          Displays the current short name behavior on the system.

'  scan           Scan disk for impacted registry entries.

'  set            Sets the Short Name Creation Enable flag in the registry to the desired mode.

'  strip          Scan specified directory for files with short names and wipe out the short name in the
'                    NTFS data structures.

'   /t      test mode
'   /s      for subdirectories
'   /f      force stripping. Ignores registry conflicts but will honor replacechar
'   /l      logfile
'   /v      verbose

'#The 8.3 names are modified when the files are renamed or moved into a new path. Two modes are currently supported for 8.3 name modification; both can be modified whenever new files are created on a volume:
'#Mode 0 sets Volume modification enabled for all volumes on a system.
'#Mode 1 sets Volume modification disabled for all volumes on a system.
'#Mode 2 sets Volume modification per volume basis to be enabled or disabled.
'#Mode 3 sets Volume modification to be disabled for all volumes except the system volume.
'#
'# behavior set 
'#
'#If new files are created on an NTFS volume with 8.3 name generation disabled, the files will not have 8.3 filenames but will otherwise behave as expected.
'#
'#If 8.3 name generation is re-enabled at a later time, 8.3 names will be generated for the new files. Though the content of the new files is unaffected, they may have 8.3 filenames which did not appear in the directory listing until generation of 8.3 filenames was re-enabled.


Module FSUtil_8dot3name
   ''' <summary>
   ''' Builds the subcommand level of 8dot3name. Only the selected subcommand's data is used, and
   ''' each subcommand carries its own option list.
   ''' </summary>
   Public Function InitializeFSUtil8dot3nameData() As MyCommandItemCollection
      Dim tcVAR As New MyCommandItemCollection

      tcVAR.ExtractDataOfSelectedItemOnly = True
      tcVAR.CurrentlySelectedItemIndex = -1
      Dim tiITEM As Integer = -1

      ' Raised before the child builders run, because they read the counter to number their items.
      ' All five entries here share the raised value.
      globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
      tiITEM = tiITEM + 1
      ' Items are filled field by field in the new slot rather than through
      ' InitializeMyCommandItem.
      ReDim Preserve tcVAR.Item(tiITEM)
      tcVAR.Item(tiITEM).DisplayName = "Query"
      tcVAR.Item(tiITEM).Description = "Query the current setting for the shortname behaviour on the system"
      tcVAR.Item(tiITEM).Switch = "query"
      tcVAR.Item(tiITEM).SyntaxPosition = globalNextSyntaxPosition_
      ' Query and Help run on double-click; Scan, Set and Strip do not.
      tcVAR.Item(tiITEM).ExecuteOnDBLClick = True
      tcVAR.Item(tiITEM).Index = tiITEM
      tcVAR.Item(tiITEM).SubCommandsCollection = InitializeFSUtil8dot3nameQueryData()

      tiITEM = tiITEM + 1
      ReDim Preserve tcVAR.Item(tiITEM)
      tcVAR.Item(tiITEM).DisplayName = "Scan"
      tcVAR.Item(tiITEM).Description = "Scan for impacted registry entries"
      tcVAR.Item(tiITEM).Switch = "scan"
      tcVAR.Item(tiITEM).SyntaxPosition = globalNextSyntaxPosition_
      tcVAR.Item(tiITEM).Index = tiITEM
      tcVAR.Item(tiITEM).SubCommandsCollection = InitializeFSUtil8dot3nameScanData()

      tiITEM = tiITEM + 1
      ReDim Preserve tcVAR.Item(tiITEM)
      tcVAR.Item(tiITEM).DisplayName = "Set"
      tcVAR.Item(tiITEM).Description = "Change the setting that controls the shortname behavior on the system"
      tcVAR.Item(tiITEM).Switch = "set"
      tcVAR.Item(tiITEM).SyntaxPosition = globalNextSyntaxPosition_
      tcVAR.Item(tiITEM).Index = tiITEM
      tcVAR.Item(tiITEM).SubCommandsCollection = InitializeFSUtil8dot3nameSetData()

      tiITEM = tiITEM + 1
      ReDim Preserve tcVAR.Item(tiITEM)
      tcVAR.Item(tiITEM).DisplayName = "Strip"
      tcVAR.Item(tiITEM).Description = "Remove the shortnames for all files within a directory"
      tcVAR.Item(tiITEM).Switch = "strip"
      tcVAR.Item(tiITEM).SyntaxPosition = globalNextSyntaxPosition_
      tcVAR.Item(tiITEM).Index = tiITEM
      tcVAR.Item(tiITEM).SubCommandsCollection = InitializeFSUtil8dot3nameStripData()

      'HELP item
      tiITEM = tiITEM + 1
      ReDim Preserve tcVAR.Item(tiITEM)
      tcVAR.Item(tiITEM).DisplayName = "Help"
      tcVAR.Item(tiITEM).SyntaxPosition = globalNextSyntaxPosition_
      tcVAR.Item(tiITEM).Switch = ""
      tcVAR.Item(tiITEM).ExecuteOnDBLClick = True
      tcVAR.Item(tiITEM).Index = tiITEM

      ' Count is 5: four subcommands plus Help.
      tcVAR.Count = tiITEM + 1

      ' Restores the counter so the next builder sees its original value. The raise and this
      ' restore must stay paired; for example, 2 on entry, 3 while building, 2 on return.
      globalNextSyntaxPosition_ = globalNextSyntaxPosition_ - 1
      Return tcVAR
   End Function


End Module
