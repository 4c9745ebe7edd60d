Module _Cluster_ClusterName_Shared_Switch
    ''' <summary>
    ''' Fills slot 38 of MyCommandItem.SharedItems on the first call only, and returns that slot on
    ''' every call.
    ''' </summary>
    Public Function InitializeClusterClusterNameSharedSwitchData() As MyCommandItem
        ' Static keeps this flag across calls, so later calls skip the fill.
        Static newCommand_Shared_ClusterName_Switch As Boolean = True
        Dim SharedItemIndex As Integer = 38

        If newCommand_Shared_ClusterName_Switch = True Then

            'Create shared item ClusterName Command
            With MyCommandItem.SharedItems.Item(SharedItemIndex)
                .Index = Nothing
                .DisplayName = "ClusterName"
                .Switch = "/cluster:"
                .SharedValuesGroupIndex = SharedItemIndex
                .InputControlType = Declarations.InputControlTypeEnum.TextBox
                .IsRequired = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = Declarations.globalItemGroup_3_BackgroundColoR_
                ' Position 2 follows the Cluster root at 1.
                .SyntaxPosition = 2
            End With
            'The shared item is only created once
            newCommand_Shared_ClusterName_Switch = False

        End If

        'Return the shared item for each of the command items it should be assigned to whether or not it is re-extended
        Return MyCommandItem.SharedItems.Item(SharedItemIndex)

    End Function
End Module
