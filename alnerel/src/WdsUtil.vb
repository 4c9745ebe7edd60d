Module WdsUtil

    ''' <summary>
    ''' Builds the level-0 command list, one entry per top-level action plus a closing Help entry,
    ''' and returns a new collection on every call. It takes one step from the shared
    ''' globalNextSyntaxPosition_ for this level. Each entry resets the global before any subcommand
    ''' initializer runs, and the last reset comes after the last initializer. So the call always
    ''' leaves the global exactly one higher than it found it, for example 4 on entry and 5 on
    ''' return.
    ''' </summary>
    Public Function InitializeWdsUtilData() As alnerel.MyCommandItemCollection
        ' ------------------------------ 
        ' --- WDSUTIL    Level 0    ----
        ' ------------------------------ 
        Dim TempMyCommandItemCollection As New MyCommandItemCollection


        TempMyCommandItemCollection.ExtractDataOfSelectedItemOnly = True
        ' -1 means no entry is selected yet, since valid positions start at 0.
        TempMyCommandItemCollection.CurrentlySelectedItemIndex = -1

        ' Starts at -1 so the first "index += 1" lands on slot 0. After the last entry it holds
        ' the highest slot used, which the Count calculation at the end relies on.
        Dim index As Integer = -1
        ' Claims the next syntax position for this level. Every entry below gets the same value,
        ' which marks all of them as alternatives at one position in the command line.
        globalNextSyntaxPosition_ += 1
        ' Kept in a local because the subcommand initializers share the same global, and this
        ' value must survive their calls.
        Dim CurrentSyntaxPosition As Integer = globalNextSyntaxPosition_

        ' --- add ---
        index += 1
        ' For the first entry the global already equals CurrentSyntaxPosition, so this reset
        ' changes nothing here. It keeps the same pattern as the later entries, where the reset
        ' does matter.
        globalNextSyntaxPosition_ = CurrentSyntaxPosition

        ' Grows the array by one slot and keeps the earlier entries. It must run before any field
        ' of Item(index) is set, or that slot would be out of range.
        ReDim Preserve TempMyCommandItemCollection.Item(index)
        TempMyCommandItemCollection.Item(index).DisplayName = "add"
        TempMyCommandItemCollection.Item(index).FullName = "Add images, image groups, or devices"
        TempMyCommandItemCollection.Item(index).SyntaxPosition = CurrentSyntaxPosition
        ' Index mirrors the slot number, so an entry taken out of the array still knows its own
        ' position.
        TempMyCommandItemCollection.Item(index).Index = index  'setting this field is special since it's only length is usually only known when parsing is complete and the object is instantiated. so we set this field when transferring the data here
        TempMyCommandItemCollection.Item(index).SubCommandsCollection = WbAdmin_Add.InitializeWdsUtilAddData

        ' --- approve-autoadddevices  ---
        index += 1
        ' Undoes whatever the previous entry's subcommand initializer did to the global. Without
        ' it, this sibling's children would start from a position left over from "add" instead of
        ' from this level.
        globalNextSyntaxPosition_ = CurrentSyntaxPosition

        ' Same one-slot growth as above. Keeping the fixed steps "index += 1", reset and ReDim
        ' before the field assignments in every block keeps index, Index and the array length
        ' equal.
        ReDim Preserve TempMyCommandItemCollection.Item(index)
        TempMyCommandItemCollection.Item(index).DisplayName = "approve AA dvc"
        TempMyCommandItemCollection.Item(index).FullName = " Approve pending Auto-Add devices "
        TempMyCommandItemCollection.Item(index).SyntaxPosition = CurrentSyntaxPosition
        ' Entries with a Switch carry the literal option text. Entries such as "add", "disable",
        ' "get" or "set" leave Switch unassigned.
        TempMyCommandItemCollection.Item(index).Switch = "/approve-autoadddevices"
        TempMyCommandItemCollection.Item(index).Index = index  'setting this field is special since it's only length is usually only known when parsing is complete and the object is instantiated. so we set this field when transferring the data here
        TempMyCommandItemCollection.Item(index).SubCommandsCollection = WdsUtil_ApprAutoAddDev.InitializeWdsUtilApprAutoAddDevData

        ' --- convert-riprepimage  ---
        index += 1
        globalNextSyntaxPosition_ = CurrentSyntaxPosition

        ReDim Preserve TempMyCommandItemCollection.Item(index)
        TempMyCommandItemCollection.Item(index).DisplayName = "conv Riprep Img"
        TempMyCommandItemCollection.Item(index).FullName = "Convert an existing Remote Installation Preparation (RIPrep) image to a Windows Image (.wim) file "
        TempMyCommandItemCollection.Item(index).SyntaxPosition = CurrentSyntaxPosition
        TempMyCommandItemCollection.Item(index).Switch = "/convert-riprepimage"
        TempMyCommandItemCollection.Item(index).Index = index  'setting this field is special since it's only length is usually only known when parsing is complete and the object is instantiated. so we set this field when transferring the data here
        TempMyCommandItemCollection.Item(index).SubCommandsCollection = WdsUtil_ConvRiprepImg.InitializeWdsUtilConvRiprepImgData

        ' --- copy-image ---
        index += 1
        globalNextSyntaxPosition_ = CurrentSyntaxPosition

        ReDim Preserve TempMyCommandItemCollection.Item(index)
        TempMyCommandItemCollection.Item(index).DisplayName = "copy Image"
        TempMyCommandItemCollection.Item(index).FullName = "Copiy an image within the image store"
        TempMyCommandItemCollection.Item(index).SyntaxPosition = CurrentSyntaxPosition
        TempMyCommandItemCollection.Item(index).Switch = "/copy-image"
        TempMyCommandItemCollection.Item(index).Index = index  'setting this field is special since it's only length is usually only known when parsing is complete and the object is instantiated. so we set this field when transferring the data here
        TempMyCommandItemCollection.Item(index).SubCommandsCollection = WdsUtil_CopyImage.InitializeWdsUtilCopyImageData

        ' --- delete-autoadddevices -- - 
        index += 1
        globalNextSyntaxPosition_ = CurrentSyntaxPosition

        ReDim Preserve TempMyCommandItemCollection.Item(index)
        TempMyCommandItemCollection.Item(index).DisplayName = "del AA dvc"
        TempMyCommandItemCollection.Item(index).FullName = " Delete devices in the auto-add device database"
        TempMyCommandItemCollection.Item(index).SyntaxPosition = CurrentSyntaxPosition
        TempMyCommandItemCollection.Item(index).Switch = "/delete-autoadddevices"
        TempMyCommandItemCollection.Item(index).Index = index  'setting this field is special since it's only length is usually only known when parsing is complete and the object is instantiated. so we set this field when transferring the data here
        TempMyCommandItemCollection.Item(index).SubCommandsCollection = WdsUtil_Delete_AutoAddDevices.InitializeWdsUtilDeleteAutoAddDevicesData

        ' --- Disable -- - 
        index += 1
        globalNextSyntaxPosition_ = CurrentSyntaxPosition

        ReDim Preserve TempMyCommandItemCollection.Item(index)
        TempMyCommandItemCollection.Item(index).DisplayName = "disable"
        TempMyCommandItemCollection.Item(index).FullName = "Disable all services for Windows Deployment Services"
        TempMyCommandItemCollection.Item(index).SyntaxPosition = CurrentSyntaxPosition
        ' No Switch is assigned for this entry, matching "add" and the other plain verb entries.
        TempMyCommandItemCollection.Item(index).Index = index  'setting this field is special since it's only length is usually only known when parsing is complete and the object is instantiated. so we set this field when transferring the data here
        TempMyCommandItemCollection.Item(index).SubCommandsCollection = WdsUtil_Disable.InitializeWdsUtilDisableData

        ' --- disconnect-client-- -
        index += 1
        globalNextSyntaxPosition_ = CurrentSyntaxPosition

        ReDim Preserve TempMyCommandItemCollection.Item(index)
        TempMyCommandItemCollection.Item(index).DisplayName = "disconnect client"
        TempMyCommandItemCollection.Item(index).FullName = "Disconnect a client from a multicast transmission or namespace"
        TempMyCommandItemCollection.Item(index).SyntaxPosition = CurrentSyntaxPosition
        TempMyCommandItemCollection.Item(index).Switch = "/disconnect-client"
        TempMyCommandItemCollection.Item(index).Index = index  'setting this field is special since it's only length is usually only known when parsing is complete and the object is instantiated. so we set this field when transferring the data here
        TempMyCommandItemCollection.Item(index).SubCommandsCollection = WdsUtil_DisconnectClient.InitializeWdsUtilDisconnectClientData

        ' --- Enable -- - 
        index += 1
        globalNextSyntaxPosition_ = CurrentSyntaxPosition

        ReDim Preserve TempMyCommandItemCollection.Item(index)
        TempMyCommandItemCollection.Item(index).DisplayName = "enable"
        TempMyCommandItemCollection.Item(index).FullName = "Enable all services for Windows Deployment Services"
        TempMyCommandItemCollection.Item(index).SyntaxPosition = CurrentSyntaxPosition
        TempMyCommandItemCollection.Item(index).Index = index  'setting this field is special since it's only length is usually only known when parsing is complete and the object is instantiated. so we set this field when transferring the data here
        TempMyCommandItemCollection.Item(index).SubCommandsCollection = WdsUti_Enable.InitializeWdsUtiEnableData

        ' --- export image-- -
        index += 1
        globalNextSyntaxPosition_ = CurrentSyntaxPosition

        ReDim Preserve TempMyCommandItemCollection.Item(index)
        TempMyCommandItemCollection.Item(index).DisplayName = "export image"
        TempMyCommandItemCollection.Item(index).FullName = "Export an image from the image store to a .wim file."
        TempMyCommandItemCollection.Item(index).SyntaxPosition = CurrentSyntaxPosition
        TempMyCommandItemCollection.Item(index).Switch = "/export-image"
        TempMyCommandItemCollection.Item(index).Index = index  'setting this field is special since it's only length is usually only known when parsing is complete and the object is instantiated. so we set this field when transferring the data here
        TempMyCommandItemCollection.Item(index).SubCommandsCollection = WdsUti_ExportImage.InitializeWdsUtiExportImageData

        ' --- get - - -
        index += 1
        globalNextSyntaxPosition_ = CurrentSyntaxPosition

        ReDim Preserve TempMyCommandItemCollection.Item(index)
        TempMyCommandItemCollection.Item(index).DisplayName = "get"
        TempMyCommandItemCollection.Item(index).FullName = "Retrieve properties and attributes from Windows Deployment Services servers, devices, images, image groups, or Transport Servers"
        TempMyCommandItemCollection.Item(index).SyntaxPosition = CurrentSyntaxPosition
        TempMyCommandItemCollection.Item(index).Index = index  'setting this field is special since it's only length is usually only known when parsing is complete and the object is instantiated. so we set this field when transferring the data here
        TempMyCommandItemCollection.Item(index).SubCommandsCollection = WdsUtil_Get.InitializeWdsUtilGetData

        ' --- initialize-server --- 
        index += 1
        globalNextSyntaxPosition_ = CurrentSyntaxPosition

        ReDim Preserve TempMyCommandItemCollection.Item(index)
        TempMyCommandItemCollection.Item(index).DisplayName = "initialize server"
        TempMyCommandItemCollection.Item(index).FullName = "Configure a Windows Deployment Services server for initial use "
        TempMyCommandItemCollection.Item(index).SyntaxPosition = CurrentSyntaxPosition
        TempMyCommandItemCollection.Item(index).Switch = "/initialize-server"
        TempMyCommandItemCollection.Item(index).Index = index  'setting this field is special since it's only length is usually only known when parsing is complete and the object is instantiated. so we set this field when transferring the data here
        TempMyCommandItemCollection.Item(index).SubCommandsCollection = WdsUtil_InitializeServer.InitializeWdsUtilinItializeServerData

        ' --- new - - -
        index += 1
        globalNextSyntaxPosition_ = CurrentSyntaxPosition

        ReDim Preserve TempMyCommandItemCollection.Item(index)
        TempMyCommandItemCollection.Item(index).DisplayName = "new"
        TempMyCommandItemCollection.Item(index).FullName = "Create new capture and discover images as well as multicast transmissions and namespaces "
        TempMyCommandItemCollection.Item(index).SyntaxPosition = CurrentSyntaxPosition
        TempMyCommandItemCollection.Item(index).Index = index  'setting this field is special since it's only length is usually only known when parsing is complete and the object is instantiated. so we set this field when transferring the data here
        TempMyCommandItemCollection.Item(index).SubCommandsCollection = WdsUtil_New.InitializeWdsUtilNewData

        ' --- reject-autoadddevices  ---
        index += 1
        globalNextSyntaxPosition_ = CurrentSyntaxPosition

        ReDim Preserve TempMyCommandItemCollection.Item(index)
        TempMyCommandItemCollection.Item(index).DisplayName = "reject AA dvc"
        TempMyCommandItemCollection.Item(index).FullName = " Reject pending auto-add devices "
        TempMyCommandItemCollection.Item(index).SyntaxPosition = CurrentSyntaxPosition
        TempMyCommandItemCollection.Item(index).Switch = "/reject-autoadddevices"
        TempMyCommandItemCollection.Item(index).Index = index  'setting this field is special since it's only length is usually only known when parsing is complete and the object is instantiated. so we set this field when transferring the data here
        TempMyCommandItemCollection.Item(index).SubCommandsCollection = WdsUtil_RejectAADevices.InitializeWdsUtilRejectAADevicesData

        ' --- remove - - -
        index += 1
        globalNextSyntaxPosition_ = CurrentSyntaxPosition

        ReDim Preserve TempMyCommandItemCollection.Item(index)
        TempMyCommandItemCollection.Item(index).DisplayName = "remove"
        TempMyCommandItemCollection.Item(index).FullName = "Remove images, image groups, multicast transmissions, and namespaces "
        TempMyCommandItemCollection.Item(index).SyntaxPosition = CurrentSyntaxPosition
        TempMyCommandItemCollection.Item(index).Index = index  'setting this field is special since it's only length is usually only known when parsing is complete and the object is instantiated. so we set this field when transferring the data here
        TempMyCommandItemCollection.Item(index).SubCommandsCollection = WdsUtil_Remove.InitializeWdsUtilRemoveData

        ' --- replace-image -- -
        index += 1
        globalNextSyntaxPosition_ = CurrentSyntaxPosition

        ReDim Preserve TempMyCommandItemCollection.Item(index)
        TempMyCommandItemCollection.Item(index).DisplayName = "replace Image"
        TempMyCommandItemCollection.Item(index).FullName = "Replace a boot or installation image with a new version of that image "
        TempMyCommandItemCollection.Item(index).SyntaxPosition = CurrentSyntaxPosition
        TempMyCommandItemCollection.Item(index).Switch = "/replace-image"
        TempMyCommandItemCollection.Item(index).Index = index  'setting this field is special since it's only length is usually only known when parsing is complete and the object is instantiated. so we set this field when transferring the data here
        TempMyCommandItemCollection.Item(index).SubCommandsCollection = WdsUtil_ReplaceImage.InitializeWdsUtilReplaceImageData

        ' --- set - - -
        index += 1
        globalNextSyntaxPosition_ = CurrentSyntaxPosition

        ReDim Preserve TempMyCommandItemCollection.Item(index)
        TempMyCommandItemCollection.Item(index).DisplayName = "set"
        TempMyCommandItemCollection.Item(index).FullName = "Set properties and attributes on Windows Deployment Services servers, devices, images, image groups, or Transport Servers"
        TempMyCommandItemCollection.Item(index).SyntaxPosition = CurrentSyntaxPosition
        TempMyCommandItemCollection.Item(index).Index = index  'setting this field is special since it's only length is usually only known when parsing is complete and the object is instantiated. so we set this field when transferring the data here
        TempMyCommandItemCollection.Item(index).SubCommandsCollection = WdsUtil_Set.InitializeWdsUtilSetData

        ' --- start - - -
        index += 1
        globalNextSyntaxPosition_ = CurrentSyntaxPosition

        ReDim Preserve TempMyCommandItemCollection.Item(index)
        TempMyCommandItemCollection.Item(index).DisplayName = "start"
        TempMyCommandItemCollection.Item(index).FullName = "Start all services on the Windows Deployment Services server, including multicast transmissions, namespaces, and Transport Server"
        TempMyCommandItemCollection.Item(index).SyntaxPosition = CurrentSyntaxPosition
        TempMyCommandItemCollection.Item(index).Index = index  'setting this field is special since it's only length is usually only known when parsing is complete and the object is instantiated. so we set this field when transferring the data here
        TempMyCommandItemCollection.Item(index).SubCommandsCollection = WdsUtil_Start.InitializeWdsUtilStartData

        ' --- stop - - -
        index += 1
        globalNextSyntaxPosition_ = CurrentSyntaxPosition

        ReDim Preserve TempMyCommandItemCollection.Item(index)
        TempMyCommandItemCollection.Item(index).DisplayName = "stop"
        TempMyCommandItemCollection.Item(index).FullName = " Stop all services on the Windows Deployment Services server"
        TempMyCommandItemCollection.Item(index).SyntaxPosition = CurrentSyntaxPosition
        TempMyCommandItemCollection.Item(index).Index = index  'setting this field is special since it's only length is usually only known when parsing is complete and the object is instantiated. so we set this field when transferring the data here
        TempMyCommandItemCollection.Item(index).SubCommandsCollection = WdsUtil_Stop.InitializeWdsUtilStopData

        ' --- uninitialize-server --- 
        index += 1
        globalNextSyntaxPosition_ = CurrentSyntaxPosition

        ReDim Preserve TempMyCommandItemCollection.Item(index)
        TempMyCommandItemCollection.Item(index).DisplayName = "un-init server"
        TempMyCommandItemCollection.Item(index).FullName = "Revert changes made during server initialization "
        TempMyCommandItemCollection.Item(index).SyntaxPosition = CurrentSyntaxPosition
        TempMyCommandItemCollection.Item(index).Switch = "/uninitialize-server"
        TempMyCommandItemCollection.Item(index).Index = index  'setting this field is special since it's only length is usually only known when parsing is complete and the object is instantiated. so we set this field when transferring the data here
        TempMyCommandItemCollection.Item(index).SubCommandsCollection = WdsUtil_Start_Server.InitializeWdsUtilStartServerData

        ' --- update-serverfiles --- 
        index += 1
        globalNextSyntaxPosition_ = CurrentSyntaxPosition

        ReDim Preserve TempMyCommandItemCollection.Item(index)
        TempMyCommandItemCollection.Item(index).DisplayName = "update srvr files"
        TempMyCommandItemCollection.Item(index).FullName = "Update server files on the RemoteInstall share "
        TempMyCommandItemCollection.Item(index).SyntaxPosition = CurrentSyntaxPosition
        TempMyCommandItemCollection.Item(index).Switch = "/update-serverfiles"
        TempMyCommandItemCollection.Item(index).Index = index  'setting this field is special since it's only length is usually only known when parsing is complete and the object is instantiated. so we set this field when transferring the data here
        TempMyCommandItemCollection.Item(index).SubCommandsCollection = WdsUtil_Start_Server.InitializeWdsUtilStartServerData

        ' --- Help --- 
        index += 1
        ' No subcommand initializer follows for Help, but the previous entry's initializer has
        ' run. This reset is the one that fixes the value the global holds when the function
        ' returns.
        globalNextSyntaxPosition_ = CurrentSyntaxPosition

        ReDim Preserve TempMyCommandItemCollection.Item(index)
        TempMyCommandItemCollection.Item(index).DisplayName = "Help"
        ' Help sits at the same syntax position as every other top-level entry, so it is offered
        ' as one more alternative at level 0.
        TempMyCommandItemCollection.Item(index).SyntaxPosition = CurrentSyntaxPosition
        TempMyCommandItemCollection.Item(index).Switch = "/?"
        TempMyCommandItemCollection.Item(index).Index = index  'setting this field is special since it's only length is usually only known when parsing is complete and the object is instantiated. so we set this field when transferring the data here
        ' Help is the only entry here with ExecuteOnDBLClick set, and the only one with no
        ' SubCommandsCollection.
        TempMyCommandItemCollection.Item(index).ExecuteOnDBLClick = True

        ' Count is stored apart from the array length and must be set explicitly. It is taken from
        ' index rather than typed in, so it stays correct when entries are added or removed. With
        ' the 21 entries here the last index is 20, so Count becomes 21.
        TempMyCommandItemCollection.Count = index + 1
        InitializeWdsUtilData = TempMyCommandItemCollection

    End Function

End Module
