' Builds the command-tree data for three netsh menus: the remote access IPv6 command list, the IPX
' command list, and the parameter form for adding an accounting server. Each function fills a
' MyCommandItemCollection with items that hold display text, switch text and a syntax position,
' then returns it. A command item that opens a submenu gets its SubCommandsCollection by calling
' another module's builder while the parent is being filled, so building one level builds the
' whole subtree beneath it. The IPv6 builder takes its position from the shared
' globalNextSyntaxPosition_ counter, while the IPX and account-server builders use literal numbers
' and leave that counter alone.
Option Strict On

Module Netsh_RemoteAccess_IPv6

   ''' <summary>
   ''' Returns four commands in the order Dump, Help, Set, Show; Set and Show carry submenus that
   ''' are built during this call.
   ''' </summary>
   Function InitializeNetshRemoteAccessIPv6Data() As MyCommandItemCollection
      ' Declared without New and then written through With, so MyCommandItemCollection has to be a
      ' value type; a class here would be Nothing and the first field assignment would throw.
      Dim aaaa_odesc As MyCommandItemCollection

      With aaaa_odesc
         .ExtractDataOfSelectedItemOnly = True
         ' -1 lies outside 0..Count-1, so it matches no item index.
         .CurrentlySelectedItemIndex = -1

         ' currCount holds the last filled index; starting at -1 makes the first increment yield
         ' slot 0.
         Dim currCount As Integer = -1


         ' Claims the next syntax position for this level, e.g. a counter of 3 on entry gives
         ' every item here position 4.
         globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
         Dim syntaxPos As Integer = globalNextSyntaxPosition_

         'NetShRemoteAccessIPv6 Dump
         currCount += 1
         ' The reset is repeated before every item so that each submenu builder, such as those
         ' called for Set and Show, starts from syntaxPos rather than from whatever an earlier
         ' sibling's subtree left in the counter.
         globalNextSyntaxPosition_ = syntaxPos
         ' ReDim Preserve takes an upper bound, not a length, and keeps existing elements, so the
         ' array grows by one slot per item; writing fields of the new element directly needs
         ' MyCommandItem to be a value type.
         ReDim Preserve .Item(currCount)

         .Item(currCount).DisplayName = "Dump"
         .Item(currCount).FullName = "Display configuration script"
         .Item(currCount).SyntaxPosition = syntaxPos
         .Item(currCount).Switch = "dump"
         ' Index and the array slot both come from currCount, so they stay equal even if item
         ' blocks are reordered.
         .Item(currCount).Index = currCount
         .Item(currCount).ExecuteOnDBLClick = True

         'NetShRemoteAccessIPv6 Help
         currCount += 1
         globalNextSyntaxPosition_ = syntaxPos
         ReDim Preserve .Item(currCount)
         .Item(currCount).DisplayName = "Help"
         .Item(currCount).SyntaxPosition = syntaxPos
         .Item(currCount).Switch = "?"
         .Item(currCount).Index = currCount
         .Item(currCount).ExecuteOnDBLClick = True


         'NetShRemoteAccessIPv6 Set
         currCount += 1
         globalNextSyntaxPosition_ = syntaxPos
         ReDim Preserve .Item(currCount)
         .Item(currCount).DisplayName = "Set"
         .Item(currCount).FullName = "Set Configuration"
         .Item(currCount).SyntaxPosition = syntaxPos
         .Item(currCount).Switch = "set"
         .Item(currCount).Index = currCount
         ' The Set submenu is built now; that builder reads and advances
         ' globalNextSyntaxPosition_, which is why the counter is reset before the next item.
         .Item(currCount).SubCommandsCollection = RemoteAccess_IPv6_Set.InitializeNetshRemoteAccessIPv6SetData()
         

         'NetShRemoteAccessIPv6 Show
         currCount += 1
         globalNextSyntaxPosition_ = syntaxPos
         ReDim Preserve .Item(currCount)
         .Item(currCount).DisplayName = "Show"
         .Item(currCount).FullName = "Show Configuration Information"
         .Item(currCount).SyntaxPosition = syntaxPos
         .Item(currCount).Switch = "show"
         .Item(currCount).Index = currCount
         ' No reset follows this call, so on return the shared counter holds whatever value the
         ' Show builder left in it.
         .Item(currCount).SubCommandsCollection = RemoteAccess_IPv6_Show.InitializeNetshRemoteAccessIPv6ShowData()

         ' Count is one more than the last index, e.g. last index 3 gives Count 4.
         .Count = currCount + 1
      End With

      Return aaaa_odesc

   End Function

End Module

Module Remote_Access_IPX
   ''' <summary>
   ''' Builds the same kind of four-command menu with a fixed array size and a literal syntax
   ''' position of 4 instead of the shared counter; the order here is Dump, Set, Show, Help.
   ''' </summary>
   Function InitializeNetshRemoteAccessIPXData() As MyCommandItemCollection
      Dim odesc As MyCommandItemCollection

      With odesc
         ' Upper bound 3 gives four slots, matching Count = 4; adding a command means raising both
         ' and giving the new item the next literal Index.
         ReDim .Item(3)
         .Count = 4
         .ExtractDataOfSelectedItemOnly = True
         .CurrentlySelectedItemIndex = -1
         .ParentName = "Netsh RemoteAccess ipx"

         .Item(0).DisplayName = "Dump"
         .Item(0).FullName = "Display Configuration Script"
         .Item(0).Switch = "dump"
         ' globalNextSyntaxPosition_ is neither read nor reset in this builder, so the Set and
         ' Show builders below start from the counter's current value.
         .Item(0).SyntaxPosition = 4
         .Item(0).Index = 0
         .Item(0).ExecuteOnDBLClick = True
         ' Only Dump is flagged IsLeaf here; Help also runs on double click but leaves IsLeaf
         ' unset.
         .Item(0).IsLeaf = True

         .Item(1).DisplayName = "Set"
         .Item(1).FullName = "Set Configuration"
         .Item(1).Switch = "set"
         .Item(1).SyntaxPosition = 4
         .Item(1).Index = 1
         .Item(1).SubCommandsCollection = RemoteAccess_IPX_Set.InitializeNetshRemoteAccessIPXSetData()
         
         .Item(2).DisplayName = "Show"
         .Item(2).FullName = "Show Information"
         .Item(2).Switch = "show"
         .Item(2).SyntaxPosition = 4
         .Item(2).Index = 2
         .Item(2).SubCommandsCollection = RemoteAccess_IPX_Show.InitializeNetshRemoteAccessIPXShowData()
         
         .Item(3).DisplayName = "Help"
         .Item(3).Switch = "?"
         .Item(3).SyntaxPosition = 4
         .Item(3).Index = 3
         .Item(3).ExecuteOnDBLClick = True
      End With
      Return odesc
   End Function
End Module


Module RemoteAccess_AAAA_Add_AcctServer

   ''' <summary>
   ''' Builds the parameter form for adding an accounting server: six input fields and a Help item,
   ''' at literal syntax positions 6 through 12.
   ''' </summary>
   Function InitializeNetshRemoteAccessAAAAAddAcctServerData() As MyCommandItemCollection

      Dim odesc As MyCommandItemCollection

      With odesc
         ' Count is set ahead of the ReDim; the two must stay in step, with 7 items for upper
         ' bound 6.
         .Count = 7
         ReDim .Item(6)
         ' Parameter forms in these files set this False and mark IsEndOfBranch, whereas the
         ' command menus set it True.
         .ExtractDataOfSelectedItemOnly = False
         .IsEndOfBranch = True
         .CurrentlySelectedItemIndex = -1
         .ParentName = "Netsh RemoteAccess AAAA Add AcctServer"
         ' currItem is re-created with New for each field, so no setting carries over from the
         ' previous field before it is stored in its slot.
         Dim currItem As MyCommandItem

         'Name
         currItem = New MyCommandItem
         currItem.DisplayName = "Name"
         currItem.Switch = "name="
         currItem.Index = 0
         currItem.InputControlType = InputControlTypeEnum.TextBox
         currItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
         currItem.AutoQuote = True
         ' Name is the only field in this form marked IsRequired.
         currItem.IsRequired = True
         currItem.ConcatenateTextValueToPrevText = True
         ' Positions rise by one per field, from 6 for Name to 12 for Help, so no two fields share
         ' a position.
         currItem.SyntaxPosition = 6
         .Item(0) = currItem

         'Shared secret
         currItem = New MyCommandItem
         currItem.DisplayName = "Shared Secret"
         currItem.Switch = "secret="
         currItem.Index = 1
         currItem.InputControlType = InputControlTypeEnum.TextBox
         currItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
         currItem.ConcatenateTextValueToPrevText = True
         currItem.AutoQuote = True
         currItem.SyntaxPosition = 7
         .Item(1) = currItem

         'Init score
         currItem = New MyCommandItem
         currItem.DisplayName = "Initial Score"
         currItem.Switch = "init-score="
         currItem.Index = 2
         currItem.InputControlType = InputControlTypeEnum.TextBox
         currItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
         currItem.ConcatenateTextValueToPrevText = True
         currItem.AutoQuote = True
         currItem.SyntaxPosition = 8
         .Item(2) = currItem

         'Port
         currItem = New MyCommandItem
         currItem.DisplayName = "Port"
         currItem.Switch = "port="
         currItem.Index = 3
         currItem.InputControlType = InputControlTypeEnum.TextBox
         currItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
         currItem.ConcatenateTextValueToPrevText = True
         currItem.AutoQuote = True
         currItem.SyntaxPosition = 9
         .Item(3) = currItem

         'Timeout
         currItem = New MyCommandItem
         currItem.DisplayName = "Timeout"
         currItem.Switch = "timeout="
         currItem.Index = 4
         currItem.InputControlType = InputControlTypeEnum.TextBox
         currItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
         currItem.ConcatenateTextValueToPrevText = True
         currItem.AutoQuote = True
         currItem.SyntaxPosition = 10
         .Item(4) = currItem

         'Messages
         currItem = New MyCommandItem
         currItem.Index = 5
         currItem.DisplayName = "Messages"
         currItem.Switch = "messages="
         ' Messages is the only field with a combo box; its choices come from the shared
         ' enabledDisabledCombo_ list.
         currItem.InputControlType = InputControlTypeEnum.TextAndComboBox
         currItem.AutoQuote = True
         currItem.ComboBoxItems = enabledDisabledCombo_
         currItem.ConcatenateTextValueToPrevText = True
         currItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
         currItem.SyntaxPosition = 11
         .Item(5) = currItem


         'Help
         currItem = New MyCommandItem
         currItem.Index = 6
         currItem.DisplayName = "Help"
         currItem.Switch = "?"
         ' Help takes no input: it runs on double click and uses the help background color and the
         ' IsHelpItem flag instead of the input-field color.
         currItem.ExecuteOnDBLClick = True
         currItem.PermanentBgColor = globalHelpItemBackgroundColoR_
         currItem.IsHelpItem = True
         currItem.SyntaxPosition = 12
         .Item(6) = currItem
      End With

      Return odesc
   End Function


End Module
