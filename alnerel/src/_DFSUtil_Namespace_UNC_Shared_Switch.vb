' Sets up once and then returns the required namespace UNC path text box held in slot 73 of
' MyCommandItem.SharedItems. A static flag, cleared after the first call, stops its fields being
' written again.
Option Strict On

Module _DFSUtil_Namespace_UNC_Shared_Switch

    Public Function InitializeDFSUtilNamespaceUNCSharedSwitchData() As MyCommandItem
        Static Shared_All_Items_Initialized As Boolean = True
        ' 73 serves as both the SharedItems slot and the SharedValuesGroupIndex stored on it.
        Dim Current_Item_Position As Integer = 73

        With MyCommandItem.SharedItems
            If Shared_All_Items_Initialized = True Then
                With .Item(Current_Item_Position)
                    .Index = 0
                    .DisplayName = "Namespace UNC Path (\\server\share)"

                    .Switch = ""
                    .SharedValuesGroupIndex = Current_Item_Position
                    ' Unlike the other shared entries, this one does not set
                    ' ConcatenateTextValueToPrevText.
                    .InputControlType = InputControlTypeEnum.TextBox
                    .IsRequired = True
                    .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
                    .SyntaxPosition = 2
                End With

                Shared_All_Items_Initialized = False
            End If

            Return .Item(Current_Item_Position)
        End With

    End Function

End Module
