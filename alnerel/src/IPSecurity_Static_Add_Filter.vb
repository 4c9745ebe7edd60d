' Builds the leaf collection of parameters for adding an IPsec filter: ten input entries plus
' help, held in an 11-slot array. Each entry is filled in a local MyCommandItem inside a With
' block and then stored at the array slot named by its own Index, so Index and position always
' agree. Array order is not syntax order here: by Index, the SyntaxPosition values run 7, 8, 13,
' 9, 14, 10, 11, 12, 15, 16 and 18. InitializeNetshIPSecurityStaticAddData calls this when it
' builds its Filter entry.
Option Explicit On 

Friend Module IPSecurity_Static_Add_Filter

    Public Function InitializeNetshIPSecurityStaticAddFilterData() As MyCommandItemCollection

        ' Count is set first because the ReDim bound is derived from it: Count 11 gives ReDim
        ' Item(10), slots 0 through 10, so adding an entry needs only a new Count and a new Index.
        InitializeNetshIPSecurityStaticAddFilterData.Count = 11
        ReDim InitializeNetshIPSecurityStaticAddFilterData.Item(InitializeNetshIPSecurityStaticAddFilterData.Count - 1)
        ' The parent add menu sets this True; this leaf collection sets it False and also sets
        ' IsEndOfBranch, and none of its entries carries a SubCommandsCollection.
        InitializeNetshIPSecurityStaticAddFilterData.ExtractDataOfSelectedItemOnly = False
        InitializeNetshIPSecurityStaticAddFilterData.IsEndOfBranch = True
        InitializeNetshIPSecurityStaticAddFilterData.CurrentlySelectedItemIndex = -1
        InitializeNetshIPSecurityStaticAddFilterData.ParentName = "Netsh IPSecurity Static Add Filter"

        Dim tmpCmdItem_FilterList As MyCommandItem
        With tmpCmdItem_FilterList
            .Index = 0
            .DisplayName = "Filter List"           'displayName
            ' Every input Switch in this collection ends in '=' and every input entry sets
            ' ConcatenateTextValueToPrevText, so the typed value is paired with text such as
            ' filterlist=.
            .Switch = "filterlist="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            ' Filter List, Source Address and Destination Address are the only entries with
            ' IsRequired set; all other entries leave it at its default.
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With
        ' Placement uses .Index, not a running counter: an Index outside 0 to 10 throws
        ' IndexOutOfRangeException, and a repeated Index replaces the entry stored earlier without
        ' any error.
        InitializeNetshIPSecurityStaticAddFilterData.Item(tmpCmdItem_FilterList.Index) = tmpCmdItem_FilterList


        Dim tmpCmdItem_Connectiontype As MyCommandItem
        With tmpCmdItem_Connectiontype
            .Index = 1
            .DisplayName = "Source Address"           'displayName
            .Switch = "srcaddr="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 8
        End With
        InitializeNetshIPSecurityStaticAddFilterData.Item(tmpCmdItem_Connectiontype.Index) = tmpCmdItem_Connectiontype


        Dim tmpCmdItem_Tunnelendpointaddress As MyCommandItem
        With tmpCmdItem_Tunnelendpointaddress
           
            .Index = 2
            .DisplayName = "Source Mask"           'displayName
            .Switch = "srcmask="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Source Mask sits at Index 2 but takes SyntaxPosition 13, after the slots 7 to 12;
            ' moving an entry within the array does not change its SyntaxPosition.
            .SyntaxPosition = 13

        End With
        InitializeNetshIPSecurityStaticAddFilterData.Item(tmpCmdItem_Tunnelendpointaddress.Index) = tmpCmdItem_Tunnelendpointaddress

        Dim tmpCmdItem_ActiveDefaultRule As MyCommandItem
        With tmpCmdItem_ActiveDefaultRule
            .Index = 3
            .DisplayName = "Destination Address"           'displayName
            .Switch = "dstaddr="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 9
        End With
        InitializeNetshIPSecurityStaticAddFilterData.Item(tmpCmdItem_ActiveDefaultRule.Index) = tmpCmdItem_ActiveDefaultRule


        Dim tmpCmdItem_Activate As MyCommandItem
        With tmpCmdItem_Activate
            .Index = 4
            .DisplayName = "Destination Mask"           'displayName
            .Switch = "dstmask="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Destination Mask takes 14, straight after Source Mask's 13, and the two port entries
            ' follow at 15 and 16.
            .SyntaxPosition = 14
        End With
        InitializeNetshIPSecurityStaticAddFilterData.Item(tmpCmdItem_Activate.Index) = tmpCmdItem_Activate


        Dim tmpCmdItem_Description As MyCommandItem
        With tmpCmdItem_Description
           
            .Index = 5
            .DisplayName = "Description"           'displayName
            .Switch = "description="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 10
        End With
        InitializeNetshIPSecurityStaticAddFilterData.Item(tmpCmdItem_Description.Index) = tmpCmdItem_Description


        Dim tmpCmdItem_Kerberos As MyCommandItem
        With tmpCmdItem_Kerberos
            
            .Index = 6
            .DisplayName = "Protocol"           'displayName
            .Switch = "protocol="
            .InputControlType = InputControlTypeEnum.ComboBox
            ' The protocol list is built in place: ReDim Item(4) gives five slots and Count must
            ' be 5 to match; DisplayName is the text shown and Switch is the token, here the same
            ' word in upper case, for example Any maps to ANY.
            ReDim .ComboBoxItems.Item(4)
            .ComboBoxItems.Count = 5
            .ComboBoxItems.Item(0).DisplayName = "Any"
            .ComboBoxItems.Item(0).Switch = "ANY"
            .ComboBoxItems.Item(1).DisplayName = "ICMP"
            .ComboBoxItems.Item(1).Switch = "ICMP"
            .ComboBoxItems.Item(2).DisplayName = "TCP"
            .ComboBoxItems.Item(2).Switch = "TCP"
            .ComboBoxItems.Item(3).DisplayName = "UDP"
            .ComboBoxItems.Item(3).Switch = "UDP"
            .ComboBoxItems.Item(4).DisplayName = "RAW"
            .ComboBoxItems.Item(4).Switch = "RAW"

            ' Protocol sets AutoQuote on its combo box; Mirrored below does not.
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 11
        End With
        InitializeNetshIPSecurityStaticAddFilterData.Item(tmpCmdItem_Kerberos.Index) = tmpCmdItem_Kerberos


        Dim tmpCmdItem_ProvideAuthUsingPresharedKey As MyCommandItem
        With tmpCmdItem_ProvideAuthUsingPresharedKey
            .Index = 7
            .DisplayName = "Mirrored"           'displayName
            .Switch = "mirrored="
            .InputControlType = InputControlTypeEnum.ComboBox
            ' Mirrored takes the shared yesNoCombo_ list instead of building its own entries as
            ' Protocol does.
            .ComboBoxItems = yesNoCombo_
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 12
        End With
        InitializeNetshIPSecurityStaticAddFilterData.Item(tmpCmdItem_ProvideAuthUsingPresharedKey.Index) = tmpCmdItem_ProvideAuthUsingPresharedKey


        Dim tmpCmdItem_ProvideAuthUsingRootCert As MyCommandItem
        With tmpCmdItem_ProvideAuthUsingRootCert
            .Index = 8
            .DisplayName = "Source Port"           'displayName
            .Switch = "srcport="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 15
        End With
        InitializeNetshIPSecurityStaticAddFilterData.Item(tmpCmdItem_ProvideAuthUsingRootCert.Index) = tmpCmdItem_ProvideAuthUsingRootCert

        Dim tmpCmdItem_AddNewRule As MyCommandItem
        With tmpCmdItem_AddNewRule
            .Index = 9
            .DisplayName = "Destination Port"           'displayName
            .Switch = "dstport="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 16
        End With
        InitializeNetshIPSecurityStaticAddFilterData.Item(tmpCmdItem_AddNewRule.Index) = tmpCmdItem_AddNewRule


        Dim tmpCmdItem_Help As MyCommandItem
        With tmpCmdItem_Help
            
            .Index = 10
            .DisplayName = "Help"           'displayName
            ' The help entry has no InputControlType, uses the separate help background colour and
            ' IsHelpItem, and its switch is /? where the other add collections use ?;
            ' SyntaxPosition 18 puts it after every parameter.
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 18
        End With
        InitializeNetshIPSecurityStaticAddFilterData.Item(tmpCmdItem_Help.Index) = tmpCmdItem_Help

    End Function

End Module
