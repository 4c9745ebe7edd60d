''' <summary>
''' Builds and returns the option list for the Netsh WINS Server Show PushPartnerConfig command. It
''' has the same layout as the pull partner list: a required server name or address in slot 0 and a
''' help item in slot 1.
''' </summary>
Module WINS_Server_Show_PushPartnerConfig
    Public Function InitializeNetshWINSServerShowPushPartnerConfigData() As MyCommandItemCollection
        Dim MyCommandItem1 As New MyCommandItem

        ' Count 2 agrees with ReDim Item(1), an upper bound of 1 that yields slots 0 and 1. Keep
        ' both in step when items change.
        InitializeNetshWINSServerShowPushPartnerConfigData.Count = 2
        ReDim InitializeNetshWINSServerShowPushPartnerConfigData.Item(1)
        InitializeNetshWINSServerShowPushPartnerConfigData.ExtractDataOfSelectedItemOnly = False
        InitializeNetshWINSServerShowPushPartnerConfigData.IsEndOfBranch = True
        InitializeNetshWINSServerShowPushPartnerConfigData.CurrentlySelectedItemIndex = -1
        InitializeNetshWINSServerShowPushPartnerConfigData.ParentName = "Netsh WINS Server Show PushPartnerConfig"

        MyCommandItem1.Index = 0
        MyCommandItem1.DisplayName = "Server Name/IP"
        MyCommandItem1.Switch = "server="
        ' This server field uses the same group number, 50, as the server fields of the other Show
        ' commands here.
        MyCommandItem1.SharedValuesGroupIndex = 50
        MyCommandItem1.InputControlType = InputControlTypeEnum.TextBox
        MyCommandItem1.AutoQuote = True
        MyCommandItem1.IsRequired = True
        MyCommandItem1.ConcatenateTextValueToPrevText = True
        MyCommandItem1.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCommandItem1.SyntaxPosition = 6
        InitializeNetshWINSServerShowPushPartnerConfigData.Item(0) = MyCommandItem1

        ' Help is the final item, in slot 1 at SyntaxPosition 7, with the help background color
        ' and the double-click flag.
        Dim MyCommandItem3 As New MyCommandItem
        MyCommandItem3.Index = 1
        MyCommandItem3.DisplayName = "Help"
        MyCommandItem3.Switch = "/?"
        MyCommandItem3.ExecuteOnDBLClick = True
        MyCommandItem3.PermanentBgColor = globalHelpItemBackgroundColoR_
        MyCommandItem3.IsHelpItem = True
        MyCommandItem3.SyntaxPosition = 7
        InitializeNetshWINSServerShowPushPartnerConfigData.Item(1) = MyCommandItem3
    End Function
End Module
