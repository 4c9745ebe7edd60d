''' <summary>
''' Builds a one-item collection for the NTP time epoch input: a required text box with no Switch
''' assigned, placed at Index 0 and SyntaxPosition 3, so Count ends at 1.
''' </summary>
Module W32Time_NTPTE
    Function InitializeW32TimeNTPTEData() As MyCommandItemCollection
        Dim oW32TimeNTPTE As New MyCommandItemCollection
        With oW32TimeNTPTE
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            Dim oCmdItem As New MyCommandItem
            Dim itemIx As Integer = -1
            Dim synPos As Integer = 2 'syntax position

            'NTP time epoch
            oCmdItem = InitializeMyCommandItem()
            itemIx += 1
            synPos += 1
            oCmdItem.Index = itemIx
            oCmdItem.DisplayName = "NTP time epoch"
            ' IsRequired is set on the lone item, since the collection offers no other input.
            oCmdItem.IsRequired = True
            oCmdItem.InputControlType = InputControlTypeEnum.TextBox
            oCmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            oCmdItem.SyntaxPosition = synPos
            ReDim Preserve .Item(itemIx)
            .Item(itemIx) = oCmdItem

            .Count = itemIx + 1
        End With
        Return oW32TimeNTPTE
    End Function
End Module
