''' <summary>
''' Builds and returns the option list for the Netsh WINS Server Show PullPartnerConfig command. It
''' holds a required server name or address in slot 0 and a help item in slot 1, at SyntaxPositions
''' 6 and 7.
''' </summary>
Module WINS_Server_Show_PullPartnerConfig
    Public Function InitializeNetshWINSServerShowPullPartnerConfigData() As MyCommandItemCollection
        Dim MyCommandItem1 As New MyCommandItem

        ' Count 2 pairs with ReDim Item(1), whose upper bound of 1 gives slots 0 and 1. Both
        ' numbers must change together if items are added.
        InitializeNetshWINSServerShowPullPartnerConfigData.Count = 2
        ReDim InitializeNetshWINSServerShowPullPartnerConfigData.Item(1)
        InitializeNetshWINSServerShowPullPartnerConfigData.ExtractDataOfSelectedItemOnly = False
        InitializeNetshWINSServerShowPullPartnerConfigData.IsEndOfBranch = True
        InitializeNetshWINSServerShowPullPartnerConfigData.CurrentlySelectedItemIndex = -1
        InitializeNetshWINSServerShowPullPartnerConfigData.ParentName = "Netsh WINS Server Show PullPartnerConfig"

        MyCommandItem1.Index = 0
        MyCommandItem1.DisplayName = "Server Name/IP"
        MyCommandItem1.Switch = "server="
        ' Group 50 matches the server items of the other Show commands in this document.
        MyCommandItem1.SharedValuesGroupIndex = 50
        MyCommandItem1.InputControlType = InputControlTypeEnum.TextBox
        MyCommandItem1.AutoQuote = True
        MyCommandItem1.IsRequired = True
        MyCommandItem1.ConcatenateTextValueToPrevText = True
        MyCommandItem1.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCommandItem1.SyntaxPosition = 6
        InitializeNetshWINSServerShowPullPartnerConfigData.Item(0) = MyCommandItem1

        ' Help takes slot 1 and SyntaxPosition 7, directly after the server item at 6, and uses
        ' the help background color.
        Dim MyCommandItem3 As New MyCommandItem
        MyCommandItem3.Index = 1
        MyCommandItem3.DisplayName = "Help"
        MyCommandItem3.Switch = "/?"
        MyCommandItem3.ExecuteOnDBLClick = True
        MyCommandItem3.PermanentBgColor = globalHelpItemBackgroundColoR_
        MyCommandItem3.IsHelpItem = True
        MyCommandItem3.SyntaxPosition = 7
        InitializeNetshWINSServerShowPullPartnerConfigData.Item(1) = MyCommandItem3
    End Function
End Module
