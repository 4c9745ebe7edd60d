' Builds the argument list for the redirusr command in the same shape as the redircmp builder: a
' required, auto-quoted container distinguished name text box, then a Help item marked IsHelpItem
' that sends /?. It permanently raises globalNextSyntaxPosition_ by one and numbers its items
' upward from the raised value.
Imports System
Module Redirusr

    Public Function InitializeADCommandsRedirusrData() As MyCommandItemCollection
Dim result As MyCommandItemCollection
Dim sItem As MyCommandItem

        result = New MyCommandItemCollection
        result.ExtractDataOfSelectedItemOnly = False
        result.IsEndOfBranch = True
        result.CurrentlySelectedItemIndex = -1


        sItem = New MyCommandItem
        Dim lindx As Integer = -1
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
        ' From a global of 9, the counter becomes 10 and the two items take positions 11 and 12.
        Dim sintx As Integer = globalNextSyntaxPosition_

        With result

            '-----------------------------------------------------
            sItem = InitializeMyCommandItem()
            lindx += 1
            sintx += 1
            sItem.Index = lindx
            sItem.DisplayName = "container distinguished name"
            sItem.InputControlType = InputControlTypeEnum.TextBox
            sItem.IsRequired = True
            sItem.AutoQuote = True
            sItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            sItem.SyntaxPosition = sintx
            ReDim Preserve .Item(0 To lindx)
            .Item(lindx) = sItem

            '-----------------------------------------------------
            Dim oItem As New MyCommandItem
            lindx += 1
            sintx += 1
            oItem.Index = lindx
            oItem.DisplayName = "Help"
            oItem.Switch = "/?"
            oItem.ExecuteOnDBLClick = True
            oItem.PermanentBgColor = globalHelpItemBackgroundColoR_
            oItem.IsHelpItem = True
            oItem.SyntaxPosition = sintx
            ' Adding one slot per item keeps each Index equal to its array position, and Count
            ' follows as lindx + 1.
            ReDim Preserve .Item(0 To lindx)
            .Item(lindx) = oItem
            .Count = lindx + 1
        End With
        InitializeADCommandsRedirusrData = result
    End Function
End Module
