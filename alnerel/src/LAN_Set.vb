''' <summary>
''' Builds the list of wired LAN set subcommands at syntax position 4: a help entry first, then
''' autoconfig, blockperiod, eapuserdata, profileparameter and tracing. Each entry grows the Item
''' array by one slot and is filled in place. Every entry except help gets its parameter list from
''' the matching LAN_Set_* builder, which is called while this list is built. The result becomes the
''' SubCommandsCollection of the set entry in the top-level LAN list.
''' </summary>
Friend Module LAN_Set

    Public Function InitializeNetshLANSetData() As MyCommandItemCollection

        Dim myItem As New MyCommandItemCollection

        myItem.ExtractDataOfSelectedItemOnly = True

        myItem.CurrentlySelectedItemIndex = -1
            Dim myCounter As Integer = -1
            ' Position 4 follows the level-3 set word, and the parameter lists under these entries
            ' count on from 5.
            Dim syntaxPosition As Integer = 4
            ' ========================== "Help" =====================
            myCounter += 1
            ReDim Preserve myItem.Item(myCounter)
        myItem.Item(myCounter).DisplayName = "Help"

        myItem.Item(myCounter).SyntaxPosition = syntaxPosition

        ' Help at this level uses the ? switch and ExecuteOnDBLClick, with no subcommands.
        myItem.Item(myCounter).Switch = "?"
        myItem.Item(myCounter).Index = myCounter
        myItem.Item(myCounter).ExecuteOnDBLClick = True

        ' ========================== "autoconfig" =====================
        myCounter += 1
            ReDim Preserve myItem.Item(myCounter)
        myItem.Item(myCounter).DisplayName = "Auto config"
        myItem.Item(myCounter).FullName = "Auto-Configuration"

        myItem.Item(myCounter).SyntaxPosition = syntaxPosition

        myItem.Item(myCounter).Switch = "autoconfig"
        myItem.Item(myCounter).Index = myCounter
        myItem.Item(myCounter).SubCommandsCollection = LAN_Set_AutoConfig.InitializeNetshLANSetAutoConfigData

        ' ========================== "blockperiod" =====================
        myCounter += 1
            ReDim Preserve myItem.Item(myCounter)
        ' Blockperiod, eapuserdata and tracing are given only a DisplayName, with no FullName.
        myItem.Item(myCounter).DisplayName = "block period"

        myItem.Item(myCounter).SyntaxPosition = syntaxPosition

        myItem.Item(myCounter).Switch = "blockperiod"
        myItem.Item(myCounter).Index = myCounter
        myItem.Item(myCounter).SubCommandsCollection = LAN_Set_BlockPeriod.InitializeNetshLANSetBlockPeriodData

        ' ========================== "eapuserdata" =====================
        myCounter += 1
            ReDim Preserve myItem.Item(myCounter)
        myItem.Item(myCounter).DisplayName = "EAP user data"

        myItem.Item(myCounter).SyntaxPosition = syntaxPosition

        myItem.Item(myCounter).Switch = "eapuserdata"
        myItem.Item(myCounter).Index = myCounter
        ' The EAP user data list puts filename, allusers and interface at positions 6 to 8.
        myItem.Item(myCounter).SubCommandsCollection = LAN_Set_EAPUserData.InitializeNetshLANSetEAPUserDataData

        ' ========================== "profileparameter" =====================
        myCounter += 1
            ReDim Preserve myItem.Item(myCounter)
        myItem.Item(myCounter).DisplayName = "profile parameter"
        myItem.Item(myCounter).FullName = "Profile parameter"

        myItem.Item(myCounter).SyntaxPosition = syntaxPosition

        myItem.Item(myCounter).Switch = "profileparameter"
        myItem.Item(myCounter).Index = myCounter
        myItem.Item(myCounter).SubCommandsCollection = LAN_Set_ProfileParameter.InitializeNetshLANSetProfileParameterData

        ' ========================== "tracing" =====================
        myCounter += 1
            ReDim Preserve myItem.Item(myCounter)
        myItem.Item(myCounter).DisplayName = "Tracing"

        myItem.Item(myCounter).SyntaxPosition = syntaxPosition

        myItem.Item(myCounter).Switch = "tracing"
        myItem.Item(myCounter).Index = myCounter
        myItem.Item(myCounter).SubCommandsCollection = LAN_Set_Tracing.InitializeNetshLANSetTracingData

        ' Six entries leave myCounter at 5, so Count is 6.
        myItem.Count = myCounter + 1

        Return myItem
    End Function

End Module
