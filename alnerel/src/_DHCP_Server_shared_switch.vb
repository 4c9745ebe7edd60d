Module _DHCP_Server_shared_switch
    ''' <summary>
    ''' Shared-values group ids (MyCommandItem.SharedValuesGroupIndex) of the DHCP lists, with the
    ''' values that the sibling lists of each family set literally.
    ''' </summary>
    Public Enum NetcommandsShareValuesGroupNo
        SVG_TARGET_SERVER = 9
        SVG_TARGET_MSCOPE = 75
        SVG_TARGET_SCOPE = 76
        SVG_TARGET_MULTICAST_SCOPE = 78
        SVG_TARGET_V6_SCOPE = 79
    End Enum

    Function InitializeDHCPServerSharedSwitchData() As MyCommandItem

        ' Static keeps the flag across calls, so SharedItems.Item(1) is filled only on the first
        ' call and returned as it stands afterwards.
        Static isFirstCall As Boolean = True

        If isFirstCall Then

            With MyCommandItem.SharedItems.Item(1)

                .Index = 0
                .DisplayName = "Server"
                .Switch = "/s"
                .SharedValuesGroupIndex = 1
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                ' Position 2 places this switch ahead of menus that start at 3.
                .SyntaxPosition = 2

            End With

            isFirstCall = False

        End If

        InitializeDHCPServerSharedSwitchData = MyCommandItem.SharedItems.Item(1)

    End Function
End Module
