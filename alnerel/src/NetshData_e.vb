' Builds the netsh P2P command tree from the top level down through PNRP, the peer menu, and the
' peer show and traceroute levels. Each builder fills a MyCommandItemCollection in display order,
' growing the item array one slot per entry, and builds each submenu at once by calling the child
' module's builder while filling the parent item. The syntax position of each level comes from the
' shared globalNextSyntaxPosition_ counter: a builder adds one to it on entry and resets it to its
' own value before each item, so sibling subtrees each start one level deeper than their parent.
' Traced from the top, the P2P level uses 3, PNRP gets 4, the peer commands 5, the peer show items
' 6, and the traceroute fields 7, 8 and 9.
Option Strict On

Module P2P_PNRP_Peer_Show
   ''' <summary>
   ''' Returns Converted name, Machine name, Registration and Help, in that order.
   ''' </summary>
   Function InitializeNetshP2PPNRPPeerShowData() As MyCommandItemCollection
      Dim odesc As MyCommandItemCollection

      With odesc
         ' Command menus set this True, while the parameter forms in these files set it False.
         .ExtractDataOfSelectedItemOnly = True
         .CurrentlySelectedItemIndex = -1

         ' currCount holds the last filled index and doubles as each item's Index.
         Dim currCount As Integer = -1

         ' Adds one to the position left by the caller, e.g. the peer level's 5 becomes 6 for
         ' these items.
         globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
         Dim syntaxPos As Integer = globalNextSyntaxPosition_

         'NetShP2PPNRPPeerShow Converted Name
         currCount += 1
         ' Resetting before each item makes every child builder at this level start from
         ' syntaxPos, whatever the previous sibling's subtree did to the counter.
         globalNextSyntaxPosition_ = syntaxPos
         ' The array is grown by one slot before the new element's fields are written, since ReDim
         ' Preserve takes the new upper bound.
         ReDim Preserve .Item(currCount)

         .Item(currCount).DisplayName = "Converted name"
         .Item(currCount).FullName = "Convert from Peer Names to DNS Names and Vice Versa"
         .Item(currCount).SyntaxPosition = syntaxPos
         .Item(currCount).Switch = "convertedname"
         .Item(currCount).Index = currCount
         ' The builder is called without parentheses, which VB accepts for a parameterless
         ' function; it runs now and may advance the shared counter.
         .Item(currCount).SubCommandsCollection = P2P_PNRP_Peer_Show_ConvertedName.InitializeNetshP2PPNRPPeerShowConvertedNameData

         'NetShP2PPNRPPeerShow Machine Name
         currCount += 1
         globalNextSyntaxPosition_ = syntaxPos
         ReDim Preserve .Item(currCount)
         .Item(currCount).DisplayName = "Machine name"
         .Item(currCount).SyntaxPosition = syntaxPos
         .Item(currCount).Switch = "machinename"
         .Item(currCount).Index = currCount
         ' Machine name has no submenu and is run directly on double click.
         .Item(currCount).ExecuteOnDBLClick = True

         'NetShP2PPNRPPeerShow Registration
         currCount += 1
         globalNextSyntaxPosition_ = syntaxPos
         ReDim Preserve .Item(currCount)
         .Item(currCount).DisplayName = "Registration"
         .Item(currCount).FullName = "Registered Peer Names"
         .Item(currCount).SyntaxPosition = syntaxPos
         .Item(currCount).Switch = "registration"
         .Item(currCount).Index = currCount
         .Item(currCount).ExecuteOnDBLClick = True
         ' Registration sets both ExecuteOnDBLClick and a submenu, so it can be run directly and
         ' also expanded.
         .Item(currCount).SubCommandsCollection = P2P_PNRP_Peer_Show_Registration.InitializeNetshP2PPNRPPeerShowRegistrationData

         'NetShP2PPNRPPeerShow Help
         currCount += 1
         globalNextSyntaxPosition_ = syntaxPos
         ReDim Preserve .Item(currCount)
         .Item(currCount).DisplayName = "Help"
         .Item(currCount).SyntaxPosition = syntaxPos
         .Item(currCount).Switch = "?"
         .Item(currCount).Index = currCount
         .Item(currCount).ExecuteOnDBLClick = True

         ' Four items were added, last index 3, so Count is 4.
         .Count = currCount + 1
      End With
      Return odesc
      
   End Function
End Module

Module P2P_PNRP_Peer_TraceRoute
   ''' <summary>
   ''' Builds the traceroute parameter form: required peer name and cloud name fields followed by a
   ''' Help item, each one syntax position after the last.
   ''' </summary>
   Function InitializeNetshP2PPNRPPeerTraceRouteData() As MyCommandItemCollection


      Dim odesc As MyCommandItemCollection

      With odesc
         ' Marks a parameter form rather than a menu, as in the account-server form.
         .ExtractDataOfSelectedItemOnly = False
         .IsEndOfBranch = True
         .CurrentlySelectedItemIndex = -1
         ' currItem is replaced by InitializeMyCommandItem() before each field, so the New here
         ' only gives it a starting value.
         Dim currItem As New MyCommandItem
         Dim currCount As Integer = -1

         ' Unlike the menus, this level advances its local syntaxPos before every item and never
         ' writes it back; with a counter of 5 on entry, syntaxPos becomes 6, the fields get 7, 8
         ' and 9, and the counter stays at 6.
         globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
         Dim syntaxPos As Integer = globalNextSyntaxPosition_

         'Peer Name
         currItem = InitializeMyCommandItem()
         currCount += 1
         syntaxPos += 1
         currItem.Index = currCount
         currItem.DisplayName = "Peer Name"
         currItem.Switch = "peername="
         currItem.SharedValuesGroupIndex = 48
         currItem.InputControlType = InputControlTypeEnum.TextBox
         currItem.IsRequired = True
         currItem.AutoQuote = True
         currItem.ConcatenateTextValueToPrevText = True
         currItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
         currItem.SyntaxPosition = syntaxPos

         ' The slot is added only after the item is fully built; currCount, Index and the slot
         ' advance together, so each item's Index equals its position.
         ReDim Preserve .Item(currCount)
         .Item(currCount) = currItem

         '***** CLOUD
         currItem = InitializeMyCommandItem()
         currCount += 1
         syntaxPos += 1
         currItem.Index = currCount
         currItem.DisplayName = "Cloud Name"
         currItem.Switch = "cloud="
         currItem.SharedValuesGroupIndex = 47
         currItem.InputControlType = InputControlTypeEnum.TextBox
         currItem.IsRequired = True
         currItem.AutoQuote = True
         currItem.ConcatenateTextValueToPrevText = True
         currItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
         currItem.SyntaxPosition = syntaxPos

         ReDim Preserve .Item(currCount)
         .Item(currCount) = currItem

         ' Help
         Dim currHelpItem As New MyCommandItem
         currCount += 1
         syntaxPos += 1
         currHelpItem.Index = currCount
         currHelpItem.DisplayName = "Help"
         currHelpItem.Switch = "?"
         currHelpItem.ExecuteOnDBLClick = True
         currHelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
         currHelpItem.IsHelpItem = True
         currHelpItem.SyntaxPosition = syntaxPos
         ReDim Preserve .Item(currCount)
         .Item(currCount) = currHelpItem

         ' Three items give last index 2 and Count 3.
         .Count = currCount + 1

      End With
      Return odesc
   End Function
End Module

Module P2P_PNRP_Peer
   

   ''' <summary>
   ''' Builds the nine peer commands; all except Dump and Help open a submenu built here by its own
   ''' module, including Show and TraceRoute from this file.
   ''' </summary>
   Function InitializeNetshP2PPNRPPeerData() As MyCommandItemCollection


      Dim odesc As MyCommandItemCollection

      With odesc
         .ExtractDataOfSelectedItemOnly = True
         .CurrentlySelectedItemIndex = -1

         Dim currCount As Integer = -1

         ' Called from the PNRP level with the counter at 4, this gives the peer commands position
         ' 5.
         globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
         Dim syntaxPos As Integer = globalNextSyntaxPosition_

         'NetShP2PPNRPPeer Add
         currCount += 1
         ' Reset before each item so that each submenu builder below starts from 5 and places its
         ' own items at 6.
         globalNextSyntaxPosition_ = syntaxPos
         ReDim Preserve .Item(currCount)

         .Item(currCount).DisplayName = "Add"
         .Item(currCount).FullName = "Add Entry"
         .Item(currCount).SyntaxPosition = syntaxPos
         .Item(currCount).Switch = "add"
         .Item(currCount).Index = currCount
         .Item(currCount).SubCommandsCollection = P2P_PNRP_Peer_Add.InitializeNetshP2PPNRPPeerAddData()
         

         'NetShP2PPNRPPeer Delete
         currCount += 1
         globalNextSyntaxPosition_ = syntaxPos
         ReDim Preserve .Item(currCount)
         .Item(currCount).DisplayName = "Delete"
         .Item(currCount).FullName = "Delete Entry"
         .Item(currCount).SyntaxPosition = syntaxPos
         .Item(currCount).Switch = "delete"
         .Item(currCount).Index = currCount
         .Item(currCount).SubCommandsCollection = P2P_PNRP_Peer_Delete.InitializeNetshP2PPNRPPeerDeleteData()
         

         'NetShP2PPNRPPeer Dump
         currCount += 1
         globalNextSyntaxPosition_ = syntaxPos
         ReDim Preserve .Item(currCount)

         .Item(currCount).DisplayName = "Dump"
         .Item(currCount).FullName = "Display configuration script"
         .Item(currCount).SyntaxPosition = syntaxPos
         .Item(currCount).Switch = "dump"
         .Item(currCount).Index = currCount
         ' Dump has no submenu and runs on double click.
         .Item(currCount).ExecuteOnDBLClick = True

         'NetShP2PPNRPPeer Help
         currCount += 1
         globalNextSyntaxPosition_ = syntaxPos
         ReDim Preserve .Item(currCount)
         .Item(currCount).DisplayName = "Help"
         .Item(currCount).SyntaxPosition = syntaxPos
         .Item(currCount).Switch = "?"
         .Item(currCount).Index = currCount
         .Item(currCount).ExecuteOnDBLClick = True


         'NetShP2PPNRPPeer Enumerate
         currCount += 1
         globalNextSyntaxPosition_ = syntaxPos
         ReDim Preserve .Item(currCount)
         .Item(currCount).DisplayName = "Enumerate"
         .Item(currCount).FullName = "Enumerate a Peer"
         .Item(currCount).SyntaxPosition = syntaxPos
         .Item(currCount).Switch = "enumerate"
         .Item(currCount).Index = currCount
         .Item(currCount).SubCommandsCollection = P2P_PNRP_Peer_Enumerate.InitializeNetshP2PPNRPPeerEnumerateData()
         

         'NetShP2PPNRPPeer Resolve
         currCount += 1
         globalNextSyntaxPosition_ = syntaxPos
         ReDim Preserve .Item(currCount)
         .Item(currCount).DisplayName = "Resolve"
         .Item(currCount).FullName = "Resolves Peer Name"
         .Item(currCount).SyntaxPosition = syntaxPos
         .Item(currCount).Switch = "resolve"
         .Item(currCount).Index = currCount
         .Item(currCount).SubCommandsCollection = P2P_PNRP_Peer_Resolve.InitializeNetshP2PPNRPPeerResolveData()
         

         'NetShP2PPNRPPeer Set
         currCount += 1
         globalNextSyntaxPosition_ = syntaxPos
         ReDim Preserve .Item(currCount)
         .Item(currCount).DisplayName = "Set"
         .Item(currCount).FullName = "Set Configuration"
         .Item(currCount).SyntaxPosition = syntaxPos
         .Item(currCount).Switch = "set"
         .Item(currCount).Index = currCount
         .Item(currCount).SubCommandsCollection = P2P_PNRP_Peer_Set.InitializeNetshP2PPNRPPeerSetData()
         

         'NetShP2PPNRPPeer Show
         currCount += 1
         globalNextSyntaxPosition_ = syntaxPos
         ReDim Preserve .Item(currCount)
         .Item(currCount).DisplayName = "Show"
         .Item(currCount).FullName = "Show Configuration Information"
         .Item(currCount).SyntaxPosition = syntaxPos
         .Item(currCount).Switch = "show"
         .Item(currCount).Index = currCount
         ' Show's builder advances the counter to 6 for its own items; the reset before TraceRoute
         ' brings it back to 5, so TraceRoute's builder also starts from there.
         .Item(currCount).SubCommandsCollection = P2P_PNRP_Peer_Show.InitializeNetshP2PPNRPPeerShowData()
         

         'NetShP2PPNRPPeer TraceRoute
         currCount += 1
         globalNextSyntaxPosition_ = syntaxPos
         ReDim Preserve .Item(currCount)
         .Item(currCount).DisplayName = "Trace route"
         .Item(currCount).FullName = "Resolve Peer Name with Path Tracing"
         .Item(currCount).SyntaxPosition = syntaxPos
         .Item(currCount).Switch = "traceroute"
         .Item(currCount).Index = currCount
         .Item(currCount).SubCommandsCollection = P2P_PNRP_Peer_TraceRoute.InitializeNetshP2PPNRPPeerTraceRouteData()

         ' Nine items, last index 8, give Count 9.
         .Count = currCount + 1
      End With

      Return odesc

   End Function

End Module

Module P2P_PNRP
   

   ''' <summary>
   ''' Builds the PNRP menu of Cloud, Diagnostics, Dump, Help and Peer; Cloud, Diagnostics and Peer
   ''' open submenus built during this call.
   ''' </summary>
   Function InitializeNetshP2PPNRPData() As MyCommandItemCollection


      Dim odesc As MyCommandItemCollection

      With odesc
         .ExtractDataOfSelectedItemOnly = True
         .CurrentlySelectedItemIndex = -1

         Dim currCount As Integer = -1


         ' Called from the P2P level with the counter at 3, this gives the PNRP items position 4.
         globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
         Dim syntaxPos As Integer = globalNextSyntaxPosition_

         'NetShP2PPNRP Cloud
         currCount += 1
         globalNextSyntaxPosition_ = syntaxPos
         ' The reset before Cloud keeps its builder starting from 4 even if the caller left a
         ' different value after this increment.
         ReDim Preserve .Item(currCount)
         .Item(currCount).DisplayName = "Cloud"
         .Item(currCount).SyntaxPosition = syntaxPos
         .Item(currCount).Switch = "cloud"
         .Item(currCount).Index = currCount
         .Item(currCount).SubCommandsCollection = P2P_PNRP_Cloud.InitializeNetshP2PPNRPCloudData()


         'NetShP2PPNRP Diagnostics
         currCount += 1
         globalNextSyntaxPosition_ = syntaxPos
         ReDim Preserve .Item(currCount)
         .Item(currCount).DisplayName = "Diagnostics"
         .Item(currCount).SyntaxPosition = syntaxPos
         .Item(currCount).Switch = "diagnostics"
         .Item(currCount).Index = currCount
         .Item(currCount).SubCommandsCollection = P2P_PNRP_Diagnostics.InitializeNetshP2PPNRPDiagnosticsData()


         'NetShP2PPNRP Dump
         currCount += 1
         globalNextSyntaxPosition_ = syntaxPos
         ReDim Preserve .Item(currCount)

         .Item(currCount).DisplayName = "Dump"
         .Item(currCount).FullName = "Display configuration script"
         .Item(currCount).SyntaxPosition = syntaxPos
         .Item(currCount).Switch = "dump"
         .Item(currCount).Index = currCount
         .Item(currCount).ExecuteOnDBLClick = True

         'NetShP2PPNRP Help
         currCount += 1
         globalNextSyntaxPosition_ = syntaxPos
         ReDim Preserve .Item(currCount)
         .Item(currCount).DisplayName = "Help"
         .Item(currCount).SyntaxPosition = syntaxPos
         .Item(currCount).Switch = "?"
         .Item(currCount).Index = currCount
         .Item(currCount).ExecuteOnDBLClick = True

         'NetShP2PPNRPPeer
         currCount += 1
         ' Reset to 4 just before the peer builder runs, so that builder takes 5 regardless of how
         ' far the Cloud and Diagnostics subtrees moved the counter.
         globalNextSyntaxPosition_ = syntaxPos
         ReDim Preserve .Item(currCount)
         .Item(currCount).DisplayName = "Peer"
         .Item(currCount).SyntaxPosition = syntaxPos
         .Item(currCount).Switch = "peer"
         .Item(currCount).Index = currCount
         .Item(currCount).SubCommandsCollection = P2P_PNRP_Peer.InitializeNetshP2PPNRPPeerData()

         ' Five items give Count 5.
         .Count = currCount + 1

      End With

      Return odesc


   End Function


End Module

Module P2P


   ''' <summary>
   ''' Builds the top P2P menu of Collaboration, Group, Dump, Help, ID manager and PNRP, all at
   ''' syntax position 3.
   ''' </summary>
   Function InitializeNetshP2PData() As MyCommandItemCollection


      Dim odesc As MyCommandItemCollection

      With odesc
         .ExtractDataOfSelectedItemOnly = True
         .CurrentlySelectedItemIndex = -1

         Dim currCount As Integer = -1

         ' The level is the literal 3 rather than a value taken from the counter; the counter is
         ' set to 3 only before the Group, ID manager and PNRP items.
         Dim syntaxPos As Integer = 3


         'Collaboration
         currCount += 1

         ReDim Preserve .Item(currCount)
         .Item(currCount).DisplayName = "Collaboration"
         .Item(currCount).FullName = "Collaboration"
         .Item(currCount).SyntaxPosition = syntaxPos
         .Item(currCount).Switch = "collab"
         .Item(currCount).Index = currCount
         ' No reset precedes this call, so the collaboration builder starts from whatever counter
         ' value the caller left, unlike Group, ID manager and PNRP, which start from 3.
         .Item(currCount).SubCommandsCollection = P2P_Collaboration.InitializeNetshP2PCollaborationData()

         ' GROUP
         currCount += 1
         globalNextSyntaxPosition_ = syntaxPos
         ReDim Preserve .Item(currCount)
         .Item(currCount).DisplayName = "Group"
         .Item(currCount).SyntaxPosition = syntaxPos
         .Item(currCount).Switch = "group"
         .Item(currCount).Index = currCount
         .Item(currCount).SubCommandsCollection = P2P_Group.InitializeNetshP2PGroupData()

         'Dump
         currCount += 1

         ' Dump and Help open no submenu and set no counter value.
         ReDim Preserve .Item(currCount)

         .Item(currCount).DisplayName = "Dump"
         .Item(currCount).FullName = "Display configuration script"
         .Item(currCount).SyntaxPosition = syntaxPos
         .Item(currCount).Switch = "dump"
         .Item(currCount).Index = currCount
         .Item(currCount).ExecuteOnDBLClick = True

         'Help
         currCount += 1

         ReDim Preserve .Item(currCount)
         .Item(currCount).DisplayName = "Help"
         .Item(currCount).SyntaxPosition = syntaxPos
         .Item(currCount).Switch = "?"
         .Item(currCount).Index = currCount
         .Item(currCount).ExecuteOnDBLClick = True


         'NetShP2P Idmgr
         currCount += 1
         globalNextSyntaxPosition_ = syntaxPos
         ReDim Preserve .Item(currCount)
         .Item(currCount).DisplayName = "ID manager"
         .Item(currCount).FullName = "Identity Manager"
         .Item(currCount).SyntaxPosition = syntaxPos
         .Item(currCount).Switch = "idmgr"
         .Item(currCount).Index = currCount
         .Item(currCount).SubCommandsCollection = P2P_IDManager.InitializeNetshP2PIDManagerData()

         'NetShP2P PNRP
         currCount += 1
         globalNextSyntaxPosition_ = syntaxPos
         ReDim Preserve .Item(currCount)
         .Item(currCount).DisplayName = "PNRP"
         .Item(currCount).FullName = "Peer Name Resolution Protocol"
         .Item(currCount).SyntaxPosition = syntaxPos
         .Item(currCount).Switch = "pnrp"
         .Item(currCount).Index = currCount
         ' With the counter set to 3 just above, the PNRP builder places its items at 4, and the
         ' chain continues down to the traceroute fields at 7 through 9.
         .Item(currCount).SubCommandsCollection = P2P_PNRP.InitializeNetshP2PPNRPData()


         ' Six items give last index 5 and Count 6.
         .Count = currCount + 1

      End With

      Return odesc

   End Function

End Module
