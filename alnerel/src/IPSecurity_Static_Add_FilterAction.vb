' Builds the leaf collection of parameters for adding an IPsec filter action: seven input entries
' plus help, held in an 8-slot array. Each entry is filled in a local MyCommandItem inside a With
' block and stored at the slot named by its own Index. Here SyntaxPosition rises in step with
' Index, from 7 for Name to 14 for Help, so array order and syntax order match. Three entries
' reuse the shared yesNoCombo_ list, Action builds its own list and the rest are free-text boxes.
' InitializeNetshIPSecurityStaticAddData calls this when it builds its Filter action entry.
Option Explicit On
Friend Module IPSecurity_Static_Add_FilterAction


    Public Function InitializeNetshIPSecurityStaticAddFilterActionData() As MyCommandItemCollection

        ' Count 8 gives ReDim Item(7), slots 0 to 7; Count has to be set before the ReDim that
        ' reads it, or the bound would be computed from the default Count.
        InitializeNetshIPSecurityStaticAddFilterActionData.Count = 8
        ReDim InitializeNetshIPSecurityStaticAddFilterActionData.Item(InitializeNetshIPSecurityStaticAddFilterActionData.Count - 1)
        ' Set False together with IsEndOfBranch, as in the other leaf collections, while the
        ' parent add menu sets it True.
        InitializeNetshIPSecurityStaticAddFilterActionData.ExtractDataOfSelectedItemOnly = False
        InitializeNetshIPSecurityStaticAddFilterActionData.IsEndOfBranch = True
        InitializeNetshIPSecurityStaticAddFilterActionData.CurrentlySelectedItemIndex = -1
        InitializeNetshIPSecurityStaticAddFilterActionData.ParentName = "Netsh IPSecurity Static Add FilterAction"

        Dim tmpCmdItem_Help As MyCommandItem
        With tmpCmdItem_Help
            .Index = 0
            .DisplayName = "Name"           'displayName
            .Switch = "name="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            ' Name is the only entry in this collection with IsRequired set.
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With
        ' Only .Index decides the slot: an Index above 7 throws IndexOutOfRangeException, and a
        ' repeated Index replaces an earlier entry without any error.
        InitializeNetshIPSecurityStaticAddFilterActionData.Item(tmpCmdItem_Help.Index) = tmpCmdItem_Help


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
        InitializeNetshIPSecurityStaticAddFilterActionData.Item(tmpCmdItem_Connectiontype.Index) = tmpCmdItem_Connectiontype


        Dim tmpCmdItem_Tunnelendpointaddress As MyCommandItem
        With tmpCmdItem_Tunnelendpointaddress
            .Index = 2
            .DisplayName = "QM Perfect Forward Secrecy"           'displayName
            .Switch = "qmpfs="
            .InputControlType = InputControlTypeEnum.ComboBox
            ' Of the three entries that use yesNoCombo_, QM Perfect Forward Secrecy and In Pass
            ' set AutoQuote while Soft does not.
            .AutoQuote = True
            .ComboBoxItems = yesNoCombo_
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 9
        End With
        InitializeNetshIPSecurityStaticAddFilterActionData.Item(tmpCmdItem_Tunnelendpointaddress.Index) = tmpCmdItem_Tunnelendpointaddress

        Dim tmpCmdItem_ActiveDefaultRule As MyCommandItem
        With tmpCmdItem_ActiveDefaultRule
            .Index = 3
            .DisplayName = "In Pass"           'displayName
            .Switch = "inpass="
            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = True
            .ComboBoxItems = yesNoCombo_
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 10
        End With
        InitializeNetshIPSecurityStaticAddFilterActionData.Item(tmpCmdItem_ActiveDefaultRule.Index) = tmpCmdItem_ActiveDefaultRule


        Dim tmpCmdItem_Activate As MyCommandItem
        With tmpCmdItem_Activate
            .Index = 4
            .DisplayName = "Soft"           'displayName
            .Switch = "soft="
            .InputControlType = InputControlTypeEnum.ComboBox
            .ComboBoxItems = yesNoCombo_
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 11
        End With
        InitializeNetshIPSecurityStaticAddFilterActionData.Item(tmpCmdItem_Activate.Index) = tmpCmdItem_Activate


        Dim tmpCmdItem_Description As MyCommandItem
        With tmpCmdItem_Description
           .Index = 5
            .DisplayName = "Action"           'displayName
            .Switch = "action="
            .InputControlType = InputControlTypeEnum.ComboBox
            ' Action builds its own list: ReDim Item(2) gives slots 0 to 2 to match Count 3, and
            ' the switches are the lower-case words permit, block and negotiate; this entry sets
            ' no AutoQuote.
            ReDim .ComboBoxItems.Item(2)
            .ComboBoxItems.Count = 3
            .ComboBoxItems.Item(0).DisplayName = "Permit"
            .ComboBoxItems.Item(0).Switch = "permit"
            .ComboBoxItems.Item(1).DisplayName = "Block"
            .ComboBoxItems.Item(1).Switch = "block"
            .ComboBoxItems.Item(2).DisplayName = "Negotiate"
            .ComboBoxItems.Item(2).Switch = "negotiate"

            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 12
        End With
        InitializeNetshIPSecurityStaticAddFilterActionData.Item(tmpCmdItem_Description.Index) = tmpCmdItem_Description


        Dim tmpCmdItem_Kerberos As MyCommandItem
        With tmpCmdItem_Kerberos
           
            .Index = 6
            .DisplayName = "QM Security Methods"           'displayName
            .Switch = "qmsecmethods="
            ' QM Security Methods takes free text with AutoQuote; nothing in this function checks
            ' its format.
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 13
        End With
        InitializeNetshIPSecurityStaticAddFilterActionData.Item(tmpCmdItem_Kerberos.Index) = tmpCmdItem_Kerberos


        Dim tmpCmdItem_ProvideAuthUsingPresharedKey As MyCommandItem
        With tmpCmdItem_ProvideAuthUsingPresharedKey
            .Index = 7
            .DisplayName = "Help"           'displayName
            ' Help has no input control, uses the help background colour and IsHelpItem, and its
            ' position 14 follows the last parameter at 13.
            .Switch = "?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 14
        End With
        InitializeNetshIPSecurityStaticAddFilterActionData.Item(tmpCmdItem_ProvideAuthUsingPresharedKey.Index) = tmpCmdItem_ProvideAuthUsingPresharedKey

    End Function

End Module
