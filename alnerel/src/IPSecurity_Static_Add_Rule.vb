' Builds the leaf collection of parameters for adding an IPsec rule: eleven input entries plus
' help, held in a 12-slot array. Name, Policy, Filter List and Filter Action are the four entries
' marked IsRequired; every other entry leaves it at its default. Each entry is filled in a local
' MyCommandItem inside a With block and stored at the slot named by its own Index, and
' SyntaxPosition rises in step with Index from 7 to 18. Yes/no entries reuse yesNoCombo_,
' Connection Type builds its own list and the rest are free-text boxes.
' InitializeNetshIPSecurityStaticAddData calls this when it builds its Rule entry.
Option Explicit On
Friend Module IPSecurity_Static_Add_Rule


    Public Function InitializeNetshIPSecurityStaticAddRuleData() As MyCommandItemCollection

        ' Count 12 gives ReDim Item(11), slots 0 to 11; Count has to be set before the ReDim that
        ' reads it.
        InitializeNetshIPSecurityStaticAddRuleData.Count = 12
        ReDim InitializeNetshIPSecurityStaticAddRuleData.Item(InitializeNetshIPSecurityStaticAddRuleData.Count - 1)
        ' False here, with IsEndOfBranch set, as in every leaf collection, while the parent add
        ' menu sets it True.
        InitializeNetshIPSecurityStaticAddRuleData.ExtractDataOfSelectedItemOnly = False
        InitializeNetshIPSecurityStaticAddRuleData.IsEndOfBranch = True
        InitializeNetshIPSecurityStaticAddRuleData.CurrentlySelectedItemIndex = -1
        InitializeNetshIPSecurityStaticAddRuleData.ParentName = "Netsh IPSecurity Static Add Rule"

        Dim tmpCmdItem_Name As MyCommandItem
        With tmpCmdItem_Name
            .Index = 0
            .DisplayName = "Name"           'displayName
            .Switch = "name="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With
        ' Only .Index places the entry: an Index outside 0 to 11 throws IndexOutOfRangeException,
        ' and a repeated Index replaces an earlier entry without any error.
        InitializeNetshIPSecurityStaticAddRuleData.Item(tmpCmdItem_Name.Index) = tmpCmdItem_Name

        Dim tmpCmdItem_Connectiontype As MyCommandItem
        With tmpCmdItem_Connectiontype
            .Index = 1
            .DisplayName = "Policy"           'displayName
            .Switch = "policy="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 8
        End With
        ' Policy is a free-text name, not a pick list; nothing here checks it against policies
        ' built by the Policy collection.
        InitializeNetshIPSecurityStaticAddRuleData.Item(tmpCmdItem_Connectiontype.Index) = tmpCmdItem_Connectiontype


        Dim tmpCmdItem_Tunnelendpointaddress As MyCommandItem
        With tmpCmdItem_Tunnelendpointaddress

            .Index = 2
            .DisplayName = "Filter List"           'displayName
            .Switch = "filterlist="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            ' IsRequired comes after AutoQuote here and after ConcatenateTextValueToPrevText in
            ' Filter Action below; the order inside a With block does not matter, since each line
            ' sets a separate field.
            .IsRequired = True

            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 9
        End With
        InitializeNetshIPSecurityStaticAddRuleData.Item(tmpCmdItem_Tunnelendpointaddress.Index) = tmpCmdItem_Tunnelendpointaddress

        Dim tmpCmdItem_ActiveDefaultRule As MyCommandItem
        With tmpCmdItem_ActiveDefaultRule

            .Index = 3
            .DisplayName = "Filter Action"           'displayName
            .Switch = "filteraction="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .IsRequired = True

            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 10
        End With
        InitializeNetshIPSecurityStaticAddRuleData.Item(tmpCmdItem_ActiveDefaultRule.Index) = tmpCmdItem_ActiveDefaultRule


        Dim tmpCmdItem_Activate As MyCommandItem
        With tmpCmdItem_Activate

            .Index = 4
            .DisplayName = "Tunnel End Point Address"           'displayName
            ' Display text and switch differ for several entries: Tunnel End Point Address maps to
            ' tunnel=, and the two authentication entries further down map to psk= and rootca=.
            .Switch = "tunnel="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 11
        End With
        InitializeNetshIPSecurityStaticAddRuleData.Item(tmpCmdItem_Activate.Index) = tmpCmdItem_Activate


        Dim tmpCmdItem_Description As MyCommandItem
        With tmpCmdItem_Description

            .Index = 5
            .DisplayName = "Connection Type"           'displayName
            .Switch = "conntype="
            .InputControlType = InputControlTypeEnum.ComboBox

            ' Connection Type builds its own list: ReDim Item(2) gives slots 0 to 2 to match Count
            ' 3, and each mixed-case DisplayName maps to a lower-case switch, for example DialUp
            ' to dialup; this entry sets no AutoQuote.
            ReDim .ComboBoxItems.Item(2)
            .ComboBoxItems.Count = 3
            .ComboBoxItems.Item(0).DisplayName = "LAN"
            .ComboBoxItems.Item(0).Switch = "lan"
            .ComboBoxItems.Item(1).DisplayName = "DialUp"
            .ComboBoxItems.Item(1).Switch = "dialup"
            .ComboBoxItems.Item(2).DisplayName = "All"
            .ComboBoxItems.Item(2).Switch = "all"

            .ConcatenateTextValueToPrevText = True

            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 12
        End With
        InitializeNetshIPSecurityStaticAddRuleData.Item(tmpCmdItem_Description.Index) = tmpCmdItem_Description


        Dim tmpCmdItem_Kerberos As MyCommandItem
        With tmpCmdItem_Kerberos

            .Index = 6
            .DisplayName = "Activate"           'displayName
            .Switch = "activate="
            .InputControlType = InputControlTypeEnum.ComboBox
            ' Activate and Kerberos Authentication both take the shared yesNoCombo_ list and set
            ' no AutoQuote.
            .ComboBoxItems = yesNoCombo_
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 13
        End With
        InitializeNetshIPSecurityStaticAddRuleData.Item(tmpCmdItem_Kerberos.Index) = tmpCmdItem_Kerberos


        Dim tmpCmdItem_ProvideAuthUsingPresharedKey As MyCommandItem
        With tmpCmdItem_ProvideAuthUsingPresharedKey
 
            .Index = 7
            .DisplayName = "Description"           'displayName
            .Switch = "description="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 14
        End With
        InitializeNetshIPSecurityStaticAddRuleData.Item(tmpCmdItem_ProvideAuthUsingPresharedKey.Index) = tmpCmdItem_ProvideAuthUsingPresharedKey


        Dim tmpCmdItem_ProvideAuthUsingRootCert As MyCommandItem
        With tmpCmdItem_ProvideAuthUsingRootCert


            .Index = 8
            .DisplayName = "Kerberos Authentication"           'displayName
            .Switch = "kerberos="
            .InputControlType = InputControlTypeEnum.ComboBox
            .ComboBoxItems = yesNoCombo_
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 15
        End With
        InitializeNetshIPSecurityStaticAddRuleData.Item(tmpCmdItem_ProvideAuthUsingRootCert.Index) = tmpCmdItem_ProvideAuthUsingRootCert

        Dim tmpCmdItem_AddNewRule As MyCommandItem
        With tmpCmdItem_AddNewRule
           
            .Index = 9
            .DisplayName = "Provide Authentication Using Preshared Key"           'displayName
            ' The preshared key and the root certificate are free-text TextBox entries with
            ' AutoQuote, at positions 16 and 17, just before Help.
            .Switch = "psk="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 16
        End With
        InitializeNetshIPSecurityStaticAddRuleData.Item(tmpCmdItem_AddNewRule.Index) = tmpCmdItem_AddNewRule


        Dim tmpCmdItem_ExportExcelData As MyCommandItem
        With tmpCmdItem_ExportExcelData
            
            .Index = 10
            .DisplayName = "Provide Authentication Using Root Certificate"           'displayName
            .Switch = "rootca="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 17
        End With
        InitializeNetshIPSecurityStaticAddRuleData.Item(tmpCmdItem_ExportExcelData.Index) = tmpCmdItem_ExportExcelData


        Dim tmpCmdItem_Help As MyCommandItem
        With tmpCmdItem_Help
            
            .Index = 11
            .DisplayName = "Help"           'displayName
            ' Help has no input control, uses the help background colour and IsHelpItem, and its
            ' position 18 follows the last parameter at 17.
            .Switch = "?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 18
        End With
        InitializeNetshIPSecurityStaticAddRuleData.Item(tmpCmdItem_Help.Index) = tmpCmdItem_Help

    End Function

End Module
