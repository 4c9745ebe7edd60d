' Sets up once and then returns the required target server (/server:) entry in slot 19 of
' MyCommandItem.SharedItems. A static flag starts True and is cleared after the first call, so the
' field assignments run only once and later calls return the slot unchanged.
Option Strict On

Module _DFSUtil_server_Shared_Switch

    Public Function InitializeDFSUtilServerSharedSwitchData() As MyCommandItem
        Static Shared_All_Items_Initialized As Boolean = True
        ' 19 is used both as the SharedItems slot and as its SharedValuesGroupIndex.
        Dim Current_Item_Position As Integer = 19

        With MyCommandItem.SharedItems
            If Shared_All_Items_Initialized = True Then
                With .Item(Current_Item_Position)
                    .Index = 0
                    .DisplayName = "Target Server"

                    .Switch = "/server:"
                    .SharedValuesGroupIndex = Current_Item_Position
                    .InputControlType = InputControlTypeEnum.TextBox
                    .IsRequired = True
                    .ConcatenateTextValueToPrevText = True
                    .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
                    ' DFSUtil_Advanced_Clean overwrites this position and Index 0 after taking the
                    ' entry.
                    .SyntaxPosition = 2
                End With

                Shared_All_Items_Initialized = False
            End If

            Return .Item(Current_Item_Position)
        End With

    End Function

End Module
