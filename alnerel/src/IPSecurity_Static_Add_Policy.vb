' Builds the leaf collection of parameters for adding an IPsec policy: nine input entries plus
' help, held in a 10-slot array. Each entry is filled in a local MyCommandItem inside a With block
' and stored at the slot named by its own Index. SyntaxPosition rises in step with Index from 7
' for Name to 16 for Help, so array order and syntax order match. The yes/no entries reuse the
' shared yesNoCombo_ list and every other input is a free-text box.
' InitializeNetshIPSecurityStaticAddData calls this when it builds its Policy entry.
Option Explicit On
Friend Module IPSecurity_Static_Add_Policy


    Public Function InitializeNetshIPSecurityStaticAddPolicyData() As MyCommandItemCollection

        ' Count 10 gives ReDim Item(9), slots 0 to 9; inserting an entry means a new Count, a new
        ' Index, and moving every later Index and SyntaxPosition up by one to keep both runs
        ' consecutive.
        InitializeNetshIPSecurityStaticAddPolicyData.Count = 10
        ReDim InitializeNetshIPSecurityStaticAddPolicyData.Item(InitializeNetshIPSecurityStaticAddPolicyData.Count - 1)
        ' False here, with IsEndOfBranch set, as in every leaf collection; the parent add menu
        ' sets this flag True and its entries point to collections like this one.
        InitializeNetshIPSecurityStaticAddPolicyData.ExtractDataOfSelectedItemOnly = False
        InitializeNetshIPSecurityStaticAddPolicyData.IsEndOfBranch = True
        InitializeNetshIPSecurityStaticAddPolicyData.CurrentlySelectedItemIndex = -1
        InitializeNetshIPSecurityStaticAddPolicyData.ParentName = "Netsh IPSecurity Static Add Policy"

        Dim tmpCmdItem_Name As MyCommandItem
        With tmpCmdItem_Name
            .Index = 0
            .DisplayName = "Name"           'displayName
            .Switch = "name="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            ' Name is the only entry here with IsRequired set; all nine others leave it at its
            ' default.
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With
        ' Only .Index places the entry: an Index outside 0 to 9 throws IndexOutOfRangeException,
        ' and a repeated Index replaces an earlier entry without any error.
        InitializeNetshIPSecurityStaticAddPolicyData.Item(tmpCmdItem_Name.Index) = tmpCmdItem_Name


        Dim tmpCmdItem_Connectiontype As MyCommandItem
        With tmpCmdItem_Connectiontype
           
            .Index = 1
            .DisplayName = "Description"           'displayName
            .Switch = "description="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 8
        End With
        InitializeNetshIPSecurityStaticAddPolicyData.Item(tmpCmdItem_Connectiontype.Index) = tmpCmdItem_Connectiontype


        Dim tmpCmdItem_Tunnelendpointaddress As MyCommandItem
        With tmpCmdItem_Tunnelendpointaddress
           
            .Index = 2
            .DisplayName = "MM Perfect Forward Secrecy"           'displayName
            .Switch = "mmpfs="
            .InputControlType = InputControlTypeEnum.ComboBox
            ' MM Perfect Forward Secrecy and Assign set AutoQuote on their yes/no lists, while
            ' Activate Default Rule does not.
            .AutoQuote = True
            .ComboBoxItems = yesNoCombo_
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 9
        End With
        InitializeNetshIPSecurityStaticAddPolicyData.Item(tmpCmdItem_Tunnelendpointaddress.Index) = tmpCmdItem_Tunnelendpointaddress

        Dim tmpCmdItem_ActiveDefaultRule As MyCommandItem
        With tmpCmdItem_ActiveDefaultRule
            
            .Index = 3
            .DisplayName = "Quick Modes Per Main Mode"           'displayName
            .Switch = "qmpermm="
            ' Quick modes per main mode, main mode lifetime and polling interval all hold numbers
            ' by meaning but are plain TextBox inputs; nothing in this function restricts them to
            ' digits.
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 10
        End With
        InitializeNetshIPSecurityStaticAddPolicyData.Item(tmpCmdItem_ActiveDefaultRule.Index) = tmpCmdItem_ActiveDefaultRule


        Dim tmpCmdItem_Activate As MyCommandItem
        With tmpCmdItem_Activate
            
            .Index = 4
            ' The minutes unit appears only in the display text; the switch mmlifetime= carries no
            ' unit, and the same holds for pollinginterval= below.
            .DisplayName = "MM Life Time (Minutes)"           'displayName
            .Switch = "mmlifetime="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 11
        End With
        InitializeNetshIPSecurityStaticAddPolicyData.Item(tmpCmdItem_Activate.Index) = tmpCmdItem_Activate


        Dim tmpCmdItem_Description As MyCommandItem
        With tmpCmdItem_Description
            
            .Index = 5
            .DisplayName = "Activate Default Rule"           'displayName
            .Switch = "activatedefaultrule="
            .InputControlType = InputControlTypeEnum.ComboBox
            .ComboBoxItems = yesNoCombo_
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 12
        End With
        InitializeNetshIPSecurityStaticAddPolicyData.Item(tmpCmdItem_Description.Index) = tmpCmdItem_Description


        Dim tmpCmdItem_Kerberos As MyCommandItem
        With tmpCmdItem_Kerberos
           
            .Index = 6
            .DisplayName = "Polling Interval (Minutes)"           'displayName
            .Switch = "pollinginterval="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 13
        End With
        InitializeNetshIPSecurityStaticAddPolicyData.Item(tmpCmdItem_Kerberos.Index) = tmpCmdItem_Kerberos


        Dim tmpCmdItem_ProvideAuthUsingPresharedKey As MyCommandItem
        With tmpCmdItem_ProvideAuthUsingPresharedKey
           
            .Index = 7
            .DisplayName = "Assign"           'displayName
            .Switch = "assign="
            .InputControlType = InputControlTypeEnum.ComboBox
            .ComboBoxItems = yesNoCombo_
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 14
        End With
        InitializeNetshIPSecurityStaticAddPolicyData.Item(tmpCmdItem_ProvideAuthUsingPresharedKey.Index) = tmpCmdItem_ProvideAuthUsingPresharedKey


        Dim tmpCmdItem_ProvideAuthUsingRootCert As MyCommandItem
        With tmpCmdItem_ProvideAuthUsingRootCert
           
            .Index = 8
            .DisplayName = "MM Security Methods"           'displayName
            ' MM Security Methods takes free text with AutoQuote; nothing in this function checks
            ' its format.
            .Switch = "mmsecmethods="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 15
        End With
        InitializeNetshIPSecurityStaticAddPolicyData.Item(tmpCmdItem_ProvideAuthUsingRootCert.Index) = tmpCmdItem_ProvideAuthUsingRootCert


        Dim tmpCmdItem_Help As MyCommandItem
        With tmpCmdItem_Help
           
            .Index = 9
            .DisplayName = "Help"           'displayName
            ' Help has no input control, uses the help background colour and IsHelpItem, and its
            ' position 16 follows the last parameter at 15.
            .Switch = "?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 16
        End With
        InitializeNetshIPSecurityStaticAddPolicyData.Item(tmpCmdItem_Help.Index) = tmpCmdItem_Help

    End Function

End Module
