Option Strict On
Option Explicit On

Imports Microsoft.Win32

'LIBRARY FSUtil_Behavior
'FSUtil behavior query [disable8dot3|allowextchar|disablelastaccess|quotanotify|mftzone|memoryusage]
'FSUtil behavior set [disable8dot3 [0|1]|allowextchar [0|1]|disablelastaccess [0|1]|quotanotify <frequency>|mftzone <size>|memoryusage [1|2]]


'Queries the system behavior of a given action. 
'Setting FSUtil behavior DisableLastAccess will set or disable the time stamps of last accessed to files and folders on a volume. 
'
'FSUtil behavior DisableLastAccess [1|0]
'
'parameters:
'   [1|0]       1 Disables last accessed time updates.
'               0 (default) Enables last accessed time updates.
'
Module FSUtil_Behavior

   ''' <summary>
   ''' Builds the behavior level: query and set, both at position 3, each with its own option list.
   ''' Only the selected one is used, and there is no Help item, so Count is 2.
   ''' </summary>
   Public Function InitializeFSUtilBehaviorData() As MyCommandItemCollection
      Dim tcVAR As New MyCommandItemCollection

      ReDim tcVAR.Item(1)
      tcVAR.Count = 2
      tcVAR.ExtractDataOfSelectedItemOnly = True
      tcVAR.CurrentlySelectedItemIndex = -1

      tcVAR.Item(0).DisplayName = "Query"
      tcVAR.Item(0).Switch = "query"
      tcVAR.Item(0).SyntaxPosition = 3
      tcVAR.Item(0).Index = 0
      tcVAR.Item(0).SubCommandsCollection = InitializeFSUtilBehaviorQueryData()

      tcVAR.Item(1).DisplayName = "Set"
      tcVAR.Item(1).Switch = "set"
      tcVAR.Item(1).SyntaxPosition = 3
      tcVAR.Item(1).Index = 1
      tcVAR.Item(1).SubCommandsCollection = InitializeFSUtilBehaviorSetData()

      Return tcVAR
   End Function


End Module
