' Sets up and returns the shared DFS name (/root:) entry held in slot 21 of
' MyCommandItem.SharedItems. A static flag starts True and is cleared after the first call, so the
' fields are written only once. Later calls return the slot as it stands.
Option Strict On

Module _DFSUtil_DFSName_Shared_Switch

    Public Function InitializeDFSUtilDFSNameSharedSwitchData() As MyCommandItem
        ' Static keeps the flag between calls. True means setup has not run yet.
        Static Shared_All_Items_Initialized As Boolean = True
        ' 21 is both the slot read from SharedItems and the SharedValuesGroupIndex stored on it.
        Dim Current_Item_Position As Integer = 21

        With MyCommandItem.SharedItems
            If Shared_All_Items_Initialized = True Then
                With .Item(Current_Item_Position)
                    .Index = 0
                    .DisplayName = "DFS Name"
                    .Switch = "/root:"
                    .SharedValuesGroupIndex = Current_Item_Position
                    .InputControlType = InputControlTypeEnum.TextBox
                    .IsRequired = True
                    .ConcatenateTextValueToPrevText = True
                    .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
                    .SyntaxPosition = 2
                End With

                Shared_All_Items_Initialized = False
            End If

            Return .Item(Current_Item_Position)
        End With

    End Function

End Module
