''' <summary>
''' Builds the leaf collection under the dismount switch: a required, auto-quoted folder path at
''' syntax position 4 and a help entry at 5, one step after the parent switch's position 3.
''' </summary>
Module FSUtil_Volume_Dismount

    Function InitializeFSUtilVolumeDismountData() As MyCommandItemCollection

        With InitializeFSUtilVolumeDismountData

            .Count = 2
            .Item = New MyCommandItem(1) {}
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            ' The entry is built with an object initializer and then copied into slot 0; since the
            ' element type is a structure, later changes to MyVolumeItem would not reach the
            ' array.
            Dim MyVolumeItem As New MyCommandItem With _
            {.Index = 0, _
             .DisplayName = "Volume/Path Name", _
             .BrowseDialogType = BrowseDialogTypeStruct.Folder, _
             .InputControlType = InputControlTypeEnum.TextBox, _
             .AutoQuote = True, _
             .IsRequired = True, _
             .PermanentBgColor = globalItemGroup_1_BackgroundColoR_, _
             .SyntaxPosition = 4}

            .Item(0) = MyVolumeItem

            Dim MyHelpItem As New MyCommandItem With _
            {.Index = 1, _
             .DisplayName = "Help", _
             .Switch = "", _
             .ExecuteOnDBLClick = True, _
             .PermanentBgColor = globalHelpItemBackgroundColoR_, _
             .IsHelpItem = True, _
             .SyntaxPosition = 5}

            .Item(1) = MyHelpItem

        End With

    End Function

End Module
