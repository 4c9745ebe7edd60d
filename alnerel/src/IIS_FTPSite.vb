' Builds the top-level FTP site command list of eight verb items, each with a switch and a child
' collection. Each child collection is built eagerly by calling the matching sub-builder, so one
' call to InitializeIISFTPSiteData constructs the whole FTP site tree beneath it. Unlike the leaf
' builders in this document, it sets ExtractDataOfSelectedItemOnly to True and leaves
' IsEndOfBranch unset, and every verb shares SyntaxPosition 5.
Imports System.Windows.Forms.Form
Imports System.IO

Module IIS_FTPSite
Public Function InitializeIISFTPSiteData() As MyCommandItemCollection
    Dim collection As New MyCommandItemCollection
    ' ReDim with upper bound 7 gives eight slots, 0 through 7, which is why Count is 8; change
    ' both together when a verb is added or removed.
    ReDim collection.Item(7)
    collection.Count = 8
    collection.ExtractDataOfSelectedItemOnly = True
    ' -1 marks that no verb is selected yet, since 0 is a valid slot and would name Create.
    collection.CurrentlySelectedItemIndex = -1

    With collection.Item(0)
        .DisplayName = "Create"
        .Switch = "/create"
        .SyntaxPosition = 5
        .Index = 0
        .SubCommandsCollection = IIS_FTPSite_Create.InitializeIISFTPSiteCreateData
    End With

    With collection.Item(1)
        .DisplayName = "Delete"
        .Switch = "/delete"
        .SyntaxPosition = 5
        .Index = 1
        .SubCommandsCollection = InitializeIISFTPSiteDeleteData()
    End With

    With collection.Item(2)
        .DisplayName = "Get AD prop"
        .Description = "Get Active Directory properties for a user on a local or remote computer"
        .Switch = "/getadprop"
        .SyntaxPosition = 5
        .Index = 2
        .SubCommandsCollection = IIS_FTPSite_GetADProp.InitializeIISFTPSiteGetADPropData()
    End With

    With collection.Item(3)
        .DisplayName = "Pause"
        .Switch = "/pause"
        .SyntaxPosition = 5
        .Index = 3
        .SubCommandsCollection = IIS_FTPSite_Pause.InitializeIISFTPSitePauseData()
    End With

    With collection.Item(4)
        .DisplayName = "Query"
        .Switch = "/query"
        .SyntaxPosition = 5
        .Index = 4
        ' Query is the only verb in this list flagged to run on double-click.
        .ExecuteOnDBLClick = True
        .SubCommandsCollection = IIS_FTPSite_Query.InitializeIISFTPSiteQueryData
    End With

    With collection.Item(5)
        .DisplayName = "Set AD Prop"
        .Description = "Set Active Directory properties for a user on a local or remote computer"
        .Switch = "/setadprop"
        .SyntaxPosition = 5
        .Index = 5
        .SubCommandsCollection = IIS_FTPSite_SetADProp.InitializeIISFTPSiteSetADPropData()
    End With

    With collection.Item(6)
        .DisplayName = "Start"
        .Switch = "/start"
        .SyntaxPosition = 5
        .Index = 6
        .SubCommandsCollection = IIS_FTPSite_Start.InitializeIISFTPSiteStartData()
    End With

    With collection.Item(7)
        .DisplayName = "Stop"
        .Switch = "/stop"
        .SyntaxPosition = 5
        .Index = 7
        .SubCommandsCollection = IIS_FTPSite_Stop.InitializeIISFTPSiteStopData()
    End With

    Return collection
End Function

End Module
