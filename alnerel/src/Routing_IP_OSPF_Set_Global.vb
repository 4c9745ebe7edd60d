''' <summary>
''' Builds the parameter list for setting global OSPF options: a required router ID text field, an
''' optional AS border yes/no combo and an optional logging level combo, then help, at syntax
''' positions 7 to 10. The logging list is built inline with four levels ordered None, Error, Warn,
''' Info. The collection ends its branch and does not limit extraction to the selected item.
''' </summary>
Module Routing_IP_OSPF_Set_Global

    Public Function InitializeNetshRoutingIPOSPFSetGlobalData() As MyCommandItemCollection

        InitializeNetshRoutingIPOSPFSetGlobalData.Count = 4
        ReDim InitializeNetshRoutingIPOSPFSetGlobalData.Item(3)
        InitializeNetshRoutingIPOSPFSetGlobalData.ExtractDataOfSelectedItemOnly = False
        InitializeNetshRoutingIPOSPFSetGlobalData.IsEndOfBranch = True
        InitializeNetshRoutingIPOSPFSetGlobalData.CurrentlySelectedItemIndex = -1
        InitializeNetshRoutingIPOSPFSetGlobalData.ParentName = "Netsh routing IP OSPF Set Global"


        'Router ID
        With InitializeNetshRoutingIPOSPFSetGlobalData.Item(0)
            .Index = 0
            .DisplayName = "Router ID"
            .Switch = "routerid="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With

        'AS Border
        With InitializeNetshRoutingIPOSPFSetGlobalData.Item(1)
            .Index = 1
            .DisplayName = "AS Border"
            .Switch = "asborder="
            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = True
            ' Reuses yesNoCombO_, the same list the area builder assigns to stub area and summary
            ' advertisement.
            .ComboBoxItems = yesNoCombO_
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 8
        End With

        'Logging level
        With InitializeNetshRoutingIPOSPFSetGlobalData.Item(2)
            .Index = 2
            .DisplayName = "Logging level"
            .Switch = "loglevel="
            .InputControlType = InputControlTypeEnum.ComboBox

            .AutoQuote = True
            ' Count 4 with ReDim Item(3) gives entries 0 to 3; adding a level requires raising
            ' both values.
            .ComboBoxItems.Count = 4
            ReDim .ComboBoxItems.Item(3)

            ' Each level pairs a capitalised label with its lowercase switch token; for example,
            ' Warn pairs with warn.
            .ComboBoxItems.Item(0).DisplayName = "None"
            .ComboBoxItems.Item(0).Switch = "none"

            .ComboBoxItems.Item(1).DisplayName = "Error"
            .ComboBoxItems.Item(1).Switch = "error"

            .ComboBoxItems.Item(2).DisplayName = "Warn"
            .ComboBoxItems.Item(2).Switch = "warn"

            .ComboBoxItems.Item(3).DisplayName = "Info"
            .ComboBoxItems.Item(3).Switch = "info"

            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 9
        End With


        ' Help takes the last slot, index 3, at position 10, directly after the logging level at
        ' 9.
        With InitializeNetshRoutingIPOSPFSetGlobalData.Item(3)
            .Index = 3
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 10
        End With


        Return InitializeNetshRoutingIPOSPFSetGlobalData


    End Function

End Module
