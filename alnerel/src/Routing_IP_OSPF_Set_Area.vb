''' <summary>
''' Builds the parameter list for setting OSPF area options: area ID, authentication, stub area,
''' metric and summary advertisement, then help. Area ID and metric are required text fields; the
''' other three are optional combo boxes. Authentication carries its own two-entry list, None and
''' Password. Stub area and summary advertisement both take their list from yesNoCombO_. The
''' parameters take syntax positions 7 to 11, and help takes 13.
''' </summary>
Module Routing_IP_OSPF_Set_Area

    Public Function InitializeNetshRoutingIPOSPFSetAreaData() As MyCommandItemCollection

        InitializeNetshRoutingIPOSPFSetAreaData.Count = 6
        ReDim InitializeNetshRoutingIPOSPFSetAreaData.Item(5)
        InitializeNetshRoutingIPOSPFSetAreaData.ExtractDataOfSelectedItemOnly = False
        InitializeNetshRoutingIPOSPFSetAreaData.IsEndOfBranch = True
        InitializeNetshRoutingIPOSPFSetAreaData.CurrentlySelectedItemIndex = -1
        InitializeNetshRoutingIPOSPFSetAreaData.ParentName = "Netsh routing IP OSPF Set Area"

        'Areaid
        With InitializeNetshRoutingIPOSPFSetAreaData.Item(0)
            .Index = 0
            .DisplayName = "Area ID"
            .Switch = "areaid="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With

        'Authentication
        With InitializeNetshRoutingIPOSPFSetAreaData.Item(1)
            .Index = 1
            .DisplayName = "Authentication"
            .Switch = "auth="
            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = True
            ' Count 2 with ReDim Item(1) gives the two entries 0 and 1; adding an option means
            ' raising both.
            .ComboBoxItems.Count = 2
            ReDim .ComboBoxItems.Item(1)
            .ComboBoxItems.Item(0).DisplayName = "None"
            .ComboBoxItems.Item(0).Switch = "none"
            .ComboBoxItems.Item(1).DisplayName = "Password"
            .ComboBoxItems.Item(1).Switch = "password"
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 8
        End With


        'StubArea
        With InitializeNetshRoutingIPOSPFSetAreaData.Item(2)
            .Index = 2
            .DisplayName = "Stub Area"
            .Switch = "stubarea="
            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = True
            ' The yes/no list comes from yesNoCombO_ rather than being built inline. The same
            ' source also feeds summary advertisement here and AS border in the global builder.
            .ComboBoxItems = yesNoCombO_
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 9
        End With

        'metric
        With InitializeNetshRoutingIPOSPFSetAreaData.Item(3)
            .Index = 3
            .DisplayName = "Metric"
            .Switch = "metric="
            ' Metric is required but, unlike the area ID, is not auto-quoted.
            .InputControlType = InputControlTypeEnum.TextBox
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 10
        End With


        ' Summary advertisement at position 11 mirrors stub area: optional, auto-quoted and using
        ' yesNoCombO_.
        With InitializeNetshRoutingIPOSPFSetAreaData.Item(4)
            .Index = 4
            .DisplayName = "Summary Adv"
            .Switch = "sumadv="
            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = True
            .ComboBoxItems = yesNoCombO_
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 11
        End With

        ' Help closes the list. Count 6 and ReDim Item(5) cover these six slots, so adding a
        ' parameter means raising both along with this Index.
        With InitializeNetshRoutingIPOSPFSetAreaData.Item(5)
            .Index = 5
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 13
        End With


        Return InitializeNetshRoutingIPOSPFSetAreaData


    End Function

End Module
