' Sets up once and then returns the required target share (/share:) entry in slot 20 of
' MyCommandItem.SharedItems. A static flag starts True and is cleared after the first call, so
' later calls skip the assignments and return the slot as it stands.
Option Strict On

Module _DFSUtil_Share_Shared_Switch

    Public Function InitializeDFSUtilShareSharedSwitchData() As MyCommandItem
        Static Shared_All_Items_Initialized As Boolean = True
        ' 20 is both the slot read and the SharedValuesGroupIndex written.
        Dim Current_Item_Position As Integer = 20

        With MyCommandItem.SharedItems
            If Shared_All_Items_Initialized = True Then
                With .Item(Current_Item_Position)
                    .Index = 0
                    .DisplayName = "Target Share"

                    .Switch = "/share:"
                    .SharedValuesGroupIndex = Current_Item_Position
                    .InputControlType = InputControlTypeEnum.TextBox
                    .IsRequired = True
                    .ConcatenateTextValueToPrevText = True
                    .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
                    ' Callers such as DFSUtil_Advanced_Clean replace this position and Index 0
                    ' with their own values.
                    .SyntaxPosition = 3
                End With

                Shared_All_Items_Initialized = False
            End If

            Return .Item(Current_Item_Position)
        End With

    End Function

End Module
