''' <summary>
''' Fills slot 4 of the shared item table on the first call only and returns that entry on every
''' call, so the DNSCMD lists that call it all get the same server-name item.
''' </summary>
Module _DNSCMD_Server_shared_switch
  Public Function InitializeDNSCMDServerSharedSwitchData() As MyCommandItem
    ' Static keeps this flag across calls; it is cleared once setup has run.
    Static justExecutedOnce As boolean = true
    If justExecutedOnce Then
      MyCommandItem.SharedItems.Item(4).Index = 0 
      MyCommandItem.SharedItems.Item(4).DisplayName = "Server Name"
      MyCommandItem.SharedItems.Item(4).SharedValuesGroupIndex = 4
      MyCommandItem.SharedItems.Item(4).InputControlType = InputControlTypeEnum.TextBox ' Textbox 
      MyCommandItem.SharedItems.Item(4).AutoQuote = true
      MyCommandItem.SharedItems.Item(4).PermanentBgColor = globalItemGroup_3_BackgroundColoR_
      MyCommandItem.SharedItems.Item(4).SyntaxPosition = 2
      MyCommandItem.SharedItems.Item(4).ExemptFromExclusiveToAll = true
      justExecutedOnce = false
    End If
    Return MyCommandItem.SharedItems.Item(4)
  End Function
End Module
