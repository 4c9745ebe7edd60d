''' <summary>
''' Builds the list of wired LAN show subcommands at syntax position 4: help, interfaces, profiles,
''' settings and tracing, in that order. Every entry sets ExecuteOnDBLClick. Only profiles also
''' carries a parameter list, from LAN_Show_Profiles, which is built during this call. The result
''' becomes the SubCommandsCollection of the show entry in the top-level LAN list.
''' </summary>
Friend Module LAN_Show

    Public Function InitializeNetshLANShowData() As MyCommandItemCollection

        Dim myItem As New MyCommandItemCollection

        myItem.ExtractDataOfSelectedItemOnly = True

        myItem.CurrentlySelectedItemIndex = -1
        Dim myCounter As Integer = -1
        ' Position 4 follows the level-3 show word, and the profiles parameter list counts on from
        ' 5.
        Dim syntaxPosition As Integer = 4
        ' ========================== "Help" =====================
        myCounter += 1
        ReDim Preserve myItem.Item(myCounter)
        myItem.Item(myCounter).DisplayName = "Help"

        myItem.Item(myCounter).SyntaxPosition = syntaxPosition

        ' Help at this level uses ? rather than the word help used at the top level.
        myItem.Item(myCounter).Switch = "?"
        myItem.Item(myCounter).Index = myCounter
        myItem.Item(myCounter).ExecuteOnDBLClick = True
        ' ========================== "interfaces" =====================
        myCounter += 1
        ReDim Preserve myItem.Item(myCounter)
        myItem.Item(myCounter).DisplayName = "Interfaces"
        myItem.Item(myCounter).FullName = "List of Current Wired Interfaces"
        myItem.Item(myCounter).SyntaxPosition = syntaxPosition

        myItem.Item(myCounter).Switch = "interfaces"
        myItem.Item(myCounter).Index = myCounter
        myItem.Item(myCounter).ExecuteOnDBLClick = True
        ' ========================== "profiles" =====================
        myCounter += 1
        ReDim Preserve myItem.Item(myCounter)
        myItem.Item(myCounter).DisplayName = "Profiles"
        myItem.Item(myCounter).FullName = "Currently Configured Wired Profiles"
        myItem.Item(myCounter).SyntaxPosition = syntaxPosition

        myItem.Item(myCounter).Switch = "profiles"
        myItem.Item(myCounter).Index = myCounter
        myItem.Item(myCounter).ExecuteOnDBLClick = True
        ' Profiles can run directly on double-click or take its interface parameter from this
        ' sub-list, where that parameter is not required.
        myItem.Item(myCounter).SubCommandsCollection = LAN_Show_Profiles.InitializeNetshLANShowProfilesData
        ' ========================== "settings" =====================
        myCounter += 1
        ReDim Preserve myItem.Item(myCounter)
        myItem.Item(myCounter).DisplayName = "Settings"
        myItem.Item(myCounter).FullName = "Wired LAN Global Settings"
        myItem.Item(myCounter).SyntaxPosition = syntaxPosition

        myItem.Item(myCounter).Switch = "settings"
        myItem.Item(myCounter).Index = myCounter
        myItem.Item(myCounter).ExecuteOnDBLClick = True

        ' ========================== "tracing" =====================
        myCounter += 1
        ReDim Preserve myItem.Item(myCounter)
        myItem.Item(myCounter).DisplayName = "Tracing"
        myItem.Item(myCounter).FullName = "Wired LAN Tracing"
        myItem.Item(myCounter).SyntaxPosition = syntaxPosition

        myItem.Item(myCounter).Switch = "tracing"
        myItem.Item(myCounter).Index = myCounter
        myItem.Item(myCounter).ExecuteOnDBLClick = True

        ' Five entries leave myCounter at 4, so Count is 5.
        myItem.Count = myCounter + 1

        Return myItem
    End Function

End Module
