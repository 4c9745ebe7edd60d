' Builds the argument list shown under the force-replication command: a Computer text field, a
' required replica set name sent with /r and a required inbound partner name sent with /p. Each
' item comes from InitializeMyCommandItem, takes its array position as Index, and gets a
' SyntaxPosition counting up from globalNextSyntaxPosition_, which is read here but never changed.
' The top-level NTFRS builder calls it while holding the global raised by one, so these three
' items land just after that parent command's own position.
Option Strict Off
Option Explicit On

Imports System
Imports Microsoft.VisualBasic

Module Initialize_NTFRSUtility_Force_Replication_Data
    Function InitializeNTFRSUtilityForceReplicationData() As MyCommandItemCollection

Dim result As MyCommandItemCollection
Dim sItem As MyCommandItem

        result = New MyCommandItemCollection
        result.ExtractDataOfSelectedItemOnly = False
        result.IsEndOfBranch = True
        result.CurrentlySelectedItemIndex = -1
        sItem = New MyCommandItem
        Dim lindx As Integer = -1
        ' The counter starts at the global value and is raised before each use, so with the global
        ' at 6 the three items get positions 7, 8 and 9.
        Dim sintx As Integer = globalNextSyntaxPosition_

        With result

            '-----------------------------------------------------
            '-- Computer name
            sItem = InitializeMyCommandItem()
            lindx += 1
            sintx += 1
            sItem.Index = lindx
            sItem.DisplayName = "Computer"
            sItem.InputControlType = InputControlTypeEnum.TextBox
            sItem.AutoQuote = True
            sItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            sItem.SyntaxPosition = sintx
            ' ReDim Preserve grows the array by one slot while keeping earlier items, so the array
            ' length, lindx and each Index stay in step.
            ReDim Preserve .Item(0 To lindx)
            .Item(lindx) = sItem

            '-----------------------------------------------------
            '-- Set name
            sItem = InitializeMyCommandItem()
            lindx += 1
            sintx += 1
            sItem.Index = lindx
            ' Unlike this item and the next, the Computer item above sets no Switch and is not
            ' marked IsRequired.
            sItem.DisplayName = "Replica set name"
            'the following switch is the only one that is passed to cmd.exe
            sItem.Switch = "/r"
            sItem.InputControlType = InputControlTypeEnum.TextBox
            sItem.IsRequired = True
            sItem.AutoQuote = True
            sItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            sItem.SyntaxPosition = sintx
            ReDim Preserve .Item(0 To lindx)
            .Item(lindx) = sItem

            '-----------------------------------------------------
            '--Partner name
            sItem = InitializeMyCommandItem()
            lindx += 1
            sintx += 1
            sItem.Index = lindx
            sItem.DisplayName = "Inbound partner DNS name"
            'the following switch is the only one that is passed to cmd.exe
            sItem.Switch = "/p"
            sItem.InputControlType = InputControlTypeEnum.TextBox
            sItem.IsRequired = True
            sItem.AutoQuote = True
            sItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            sItem.SyntaxPosition = sintx
            ReDim Preserve .Item(0 To lindx)
            .Item(lindx) = sItem

            '--------------------------------------------------------
            .Count = lindx + 1
        End With
        InitializeNTFRSUtilityForceReplicationData = result
    End Function
End Module
