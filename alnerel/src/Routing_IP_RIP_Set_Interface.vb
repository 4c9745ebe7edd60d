''' <summary>
''' Describes the fifteen entries of the RIP set interface command as one flat, end-of-branch
''' collection: an interface name, a metric, several mode choices offered through combo boxes, three
''' intervals, a tag, a password and a help entry. Each parameter's switch ends in '=', and
''' SyntaxPosition runs from 7 to 21 in array order, so the slot, the Index field and the position
''' move together. Related settings are tinted with six numbered group colors, and the help entry
''' uses its own help color. The RIP set menu stores the returned collection as the child collection
''' of its interface entry.
''' </summary>
Module Routing_IP_RIP_Set_Interface

    Public Function InitializeNetshRoutingIPRIPSetInterfaceData() As MyCommandItemCollection

        ' Count is set before the ReDim because the upper bound is computed from it: 15 - 1 = 14
        ' gives slots 0 to 14, so changing Count alone resizes the array.
        Initializenetshroutingipripsetinterfacedata.Count = 15
        ReDim Initializenetshroutingipripsetinterfacedata.Item(Initializenetshroutingipripsetinterfacedata.Count - 1)
        ' This collection has ExtractDataOfSelectedItemOnly off and IsEndOfBranch on; every
        ' parameter collection in these files follows that pattern, while the menus above them do
        ' the reverse.
        Initializenetshroutingipripsetinterfacedata.ExtractDataOfSelectedItemOnly = False
        Initializenetshroutingipripsetinterfacedata.IsEndOfBranch = True
        ' -1 falls outside slots 0 to 14, so nothing starts selected.
        Initializenetshroutingipripsetinterfacedata.CurrentlySelectedItemIndex = -1
        Initializenetshroutingipripsetinterfacedata.ParentName = "Netsh routing IP RIP Set Interface"

        ' Index repeats the slot number for every entry; keep the two equal when inserting or
        ' reordering entries, and shift SyntaxPosition with them.
        Initializenetshroutingipripsetinterfacedata.Item(0).Index = 0
        Initializenetshroutingipripsetinterfacedata.Item(0).DisplayName = "Interface Name"
        Initializenetshroutingipripsetinterfacedata.Item(0).Switch = "name="
        ' Group 43 is also the SharedValuesGroupIndex of the name fields in the show flags and
        ' show interface collections, so the three stay tied only while they keep the same number.
        Initializenetshroutingipripsetinterfacedata.Item(0).SharedValuesGroupIndex = 43
        Initializenetshroutingipripsetinterfacedata.Item(0).InputControlType = InputControlTypeEnum.TextBox
        Initializenetshroutingipripsetinterfacedata.Item(0).AutoQuote = True
        ' The name can be typed or picked through the NicName browse dialog; AutoQuote is set on
        ' it, as on every parameter entry in this collection except help.
        Initializenetshroutingipripsetinterfacedata.Item(0).BrowseDialogType = BrowseDialogTypeStruct.NicName
        ' This is the only entry in the collection with IsRequired set; every other parameter
        ' leaves it unset.
        Initializenetshroutingipripsetinterfacedata.Item(0).IsRequired = True
        Initializenetshroutingipripsetinterfacedata.Item(0).ConcatenateTextValueToPrevText = True
        Initializenetshroutingipripsetinterfacedata.Item(0).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' Positions start at 7 because the parent menu's entries sit at 6.
        Initializenetshroutingipripsetinterfacedata.Item(0).SyntaxPosition = 7

        Initializenetshroutingipripsetinterfacedata.Item(1).Index = 1
        Initializenetshroutingipripsetinterfacedata.Item(1).DisplayName = "Metric"
        Initializenetshroutingipripsetinterfacedata.Item(1).Switch = "metric="
        ' Metric is a plain text box with no combo list, and nothing in this collection limits
        ' what may be typed into it.
        Initializenetshroutingipripsetinterfacedata.Item(1).InputControlType = InputControlTypeEnum.TextBox
        Initializenetshroutingipripsetinterfacedata.Item(1).AutoQuote = True
        Initializenetshroutingipripsetinterfacedata.Item(1).ConcatenateTextValueToPrevText = True
        Initializenetshroutingipripsetinterfacedata.Item(1).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Initializenetshroutingipripsetinterfacedata.Item(1).SyntaxPosition = 8

        Initializenetshroutingipripsetinterfacedata.Item(2).Index = 2
        Initializenetshroutingipripsetinterfacedata.Item(2).DisplayName = "Update Mode"
        Initializenetshroutingipripsetinterfacedata.Item(2).Switch = "updatemode="
        ' TextAndComboBox pairs the text box with a list whose entries each carry a DisplayName
        ' label and a Switch token, so the label 'Periodic' stands for the token 'periodic' that
        ' follows 'updatemode='.
        Initializenetshroutingipripsetinterfacedata.Item(2).InputControlType = InputControlTypeEnum.TextAndComboBox
        Initializenetshroutingipripsetinterfacedata.Item(2).AutoQuote = True
        ' ComboBoxItems.Count must equal the ReDim upper bound plus one: Count 2 with ReDim
        ' Item(1) gives slots 0 and 1; unlike the outer array, the two numbers are written
        ' separately and must be kept in step by hand.
        Initializenetshroutingipripsetinterfacedata.Item(2).ComboBoxItems.Count = 2
        ReDim Initializenetshroutingipripsetinterfacedata.Item(2).ComboBoxItems.Item(1)
        Initializenetshroutingipripsetinterfacedata.Item(2).ComboBoxItems.Item(0).DisplayName = "On Demand"
        Initializenetshroutingipripsetinterfacedata.Item(2).ComboBoxItems.Item(0).Switch = "demand"
        Initializenetshroutingipripsetinterfacedata.Item(2).ComboBoxItems.Item(1).DisplayName = "Periodic"
        Initializenetshroutingipripsetinterfacedata.Item(2).ComboBoxItems.Item(1).Switch = "periodic"
        Initializenetshroutingipripsetinterfacedata.Item(2).ConcatenateTextValueToPrevText = True
        ' Name, metric and update mode share the group 1 color; the color changes at the next
        ' entry to mark the announce and accept pair.
        Initializenetshroutingipripsetinterfacedata.Item(2).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Initializenetshroutingipripsetinterfacedata.Item(2).SyntaxPosition = 9

        Initializenetshroutingipripsetinterfacedata.Item(3).Index = 3
        Initializenetshroutingipripsetinterfacedata.Item(3).DisplayName = "Announce"
        Initializenetshroutingipripsetinterfacedata.Item(3).Switch = "announce="
        ' Announce offers rip1compat as its third choice, where accept offers rip1rip2.
        Initializenetshroutingipripsetinterfacedata.Item(3).InputControlType = InputControlTypeEnum.TextAndComboBox
        Initializenetshroutingipripsetinterfacedata.Item(3).AutoQuote = True
        ' Four choices, so Count 4 goes with ReDim Item(3), slots 0 to 3.
        Initializenetshroutingipripsetinterfacedata.Item(3).ComboBoxItems.Count = 4
        ReDim Initializenetshroutingipripsetinterfacedata.Item(3).ComboBoxItems.Item(3)
        Initializenetshroutingipripsetinterfacedata.Item(3).ComboBoxItems.Item(0).DisplayName = "None"
        Initializenetshroutingipripsetinterfacedata.Item(3).ComboBoxItems.Item(0).Switch = "none"
        Initializenetshroutingipripsetinterfacedata.Item(3).ComboBoxItems.Item(1).DisplayName = "RIPv1"
        Initializenetshroutingipripsetinterfacedata.Item(3).ComboBoxItems.Item(1).Switch = "rip1"
        Initializenetshroutingipripsetinterfacedata.Item(3).ComboBoxItems.Item(2).DisplayName = "RIPv1Compatible"
        Initializenetshroutingipripsetinterfacedata.Item(3).ComboBoxItems.Item(2).Switch = "rip1compat"
        Initializenetshroutingipripsetinterfacedata.Item(3).ComboBoxItems.Item(3).DisplayName = "RIPv2"
        Initializenetshroutingipripsetinterfacedata.Item(3).ComboBoxItems.Item(3).Switch = "rip2"
        Initializenetshroutingipripsetinterfacedata.Item(3).ConcatenateTextValueToPrevText = True
        ' Announce and accept take the group 2 color, setting the protocol-version pair apart from
        ' the group 1 settings before them.
        Initializenetshroutingipripsetinterfacedata.Item(3).PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        Initializenetshroutingipripsetinterfacedata.Item(3).SyntaxPosition = 10

        Initializenetshroutingipripsetinterfacedata.Item(4).Index = 4
        Initializenetshroutingipripsetinterfacedata.Item(4).DisplayName = "Accept"
        Initializenetshroutingipripsetinterfacedata.Item(4).Switch = "accept="
        Initializenetshroutingipripsetinterfacedata.Item(4).InputControlType = InputControlTypeEnum.TextAndComboBox
        Initializenetshroutingipripsetinterfacedata.Item(4).AutoQuote = True
        ' Four slots again, 0 to 3; the first, second and fourth tokens match the announce list
        ' exactly.
        Initializenetshroutingipripsetinterfacedata.Item(4).ComboBoxItems.Count = 4
        ReDim Initializenetshroutingipripsetinterfacedata.Item(4).ComboBoxItems.Item(3)
        Initializenetshroutingipripsetinterfacedata.Item(4).ComboBoxItems.Item(0).DisplayName = "None"
        Initializenetshroutingipripsetinterfacedata.Item(4).ComboBoxItems.Item(0).Switch = "none"
        Initializenetshroutingipripsetinterfacedata.Item(4).ComboBoxItems.Item(1).DisplayName = "RIPv1"
        Initializenetshroutingipripsetinterfacedata.Item(4).ComboBoxItems.Item(1).Switch = "rip1"
        Initializenetshroutingipripsetinterfacedata.Item(4).ComboBoxItems.Item(2).DisplayName = "RIPv1 and RIPv2"
        Initializenetshroutingipripsetinterfacedata.Item(4).ComboBoxItems.Item(2).Switch = "rip1rip2"
        Initializenetshroutingipripsetinterfacedata.Item(4).ComboBoxItems.Item(3).DisplayName = "RIPv2"
        Initializenetshroutingipripsetinterfacedata.Item(4).ComboBoxItems.Item(3).Switch = "rip2"
        Initializenetshroutingipripsetinterfacedata.Item(4).ConcatenateTextValueToPrevText = True
        Initializenetshroutingipripsetinterfacedata.Item(4).PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        ' Accept ends the group 2 pair at position 11.
        Initializenetshroutingipripsetinterfacedata.Item(4).SyntaxPosition = 11

        Initializenetshroutingipripsetinterfacedata.Item(5).Index = 5
        Initializenetshroutingipripsetinterfacedata.Item(5).DisplayName = "Expire Interval"
        Initializenetshroutingipripsetinterfacedata.Item(5).Switch = "expire="
        Initializenetshroutingipripsetinterfacedata.Item(5).InputControlType = InputControlTypeEnum.TextBox
        Initializenetshroutingipripsetinterfacedata.Item(5).AutoQuote = True
        Initializenetshroutingipripsetinterfacedata.Item(5).ConcatenateTextValueToPrevText = True
        ' Expire, remove and update intervals form group 3; all are plain text boxes with no list,
        ' so nothing in this collection checks their range.
        Initializenetshroutingipripsetinterfacedata.Item(5).PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        Initializenetshroutingipripsetinterfacedata.Item(5).SyntaxPosition = 12

        Initializenetshroutingipripsetinterfacedata.Item(6).Index = 6
        Initializenetshroutingipripsetinterfacedata.Item(6).DisplayName = "Remove Interval"
        Initializenetshroutingipripsetinterfacedata.Item(6).Switch = "remove="
        Initializenetshroutingipripsetinterfacedata.Item(6).InputControlType = InputControlTypeEnum.TextBox
        Initializenetshroutingipripsetinterfacedata.Item(6).AutoQuote = True
        Initializenetshroutingipripsetinterfacedata.Item(6).ConcatenateTextValueToPrevText = True
        Initializenetshroutingipripsetinterfacedata.Item(6).PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        Initializenetshroutingipripsetinterfacedata.Item(6).SyntaxPosition = 13

        Initializenetshroutingipripsetinterfacedata.Item(7).Index = 7
        Initializenetshroutingipripsetinterfacedata.Item(7).DisplayName = "Update Interval"
        ' The switch 'update=' is distinct from 'updatemode=' in slot 2; both must stay unique
        ' when switches are matched or edited.
        Initializenetshroutingipripsetinterfacedata.Item(7).Switch = "update="
        Initializenetshroutingipripsetinterfacedata.Item(7).InputControlType = InputControlTypeEnum.TextBox
        Initializenetshroutingipripsetinterfacedata.Item(7).AutoQuote = True
        Initializenetshroutingipripsetinterfacedata.Item(7).ConcatenateTextValueToPrevText = True
        Initializenetshroutingipripsetinterfacedata.Item(7).PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        ' The update interval closes group 3 at position 14.
        Initializenetshroutingipripsetinterfacedata.Item(7).SyntaxPosition = 14

        Initializenetshroutingipripsetinterfacedata.Item(8).Index = 8
        Initializenetshroutingipripsetinterfacedata.Item(8).DisplayName = "Authorization Mode"
        Initializenetshroutingipripsetinterfacedata.Item(8).Switch = "authmode="
        Initializenetshroutingipripsetinterfacedata.Item(8).InputControlType = InputControlTypeEnum.TextAndComboBox
        Initializenetshroutingipripsetinterfacedata.Item(8).AutoQuote = True
        ' Two authentication choices; the label 'Password Authorization' stands for the token
        ' 'authsimplepassword', while the password text itself is entered in slot 13.
        Initializenetshroutingipripsetinterfacedata.Item(8).ComboBoxItems.Count = 2
        ReDim Initializenetshroutingipripsetinterfacedata.Item(8).ComboBoxItems.Item(1)
        Initializenetshroutingipripsetinterfacedata.Item(8).ComboBoxItems.Item(0).DisplayName = "No Authorization"
        Initializenetshroutingipripsetinterfacedata.Item(8).ComboBoxItems.Item(0).Switch = "authnone"
        Initializenetshroutingipripsetinterfacedata.Item(8).ComboBoxItems.Item(1).DisplayName = "Password Authorization"
        Initializenetshroutingipripsetinterfacedata.Item(8).ComboBoxItems.Item(1).Switch = "authsimplepassword"
        Initializenetshroutingipripsetinterfacedata.Item(8).ConcatenateTextValueToPrevText = True
        ' Authentication mode, tag and unicast share the group 4 color.
        Initializenetshroutingipripsetinterfacedata.Item(8).PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        Initializenetshroutingipripsetinterfacedata.Item(8).SyntaxPosition = 15

        Initializenetshroutingipripsetinterfacedata.Item(9).Index = 9
        Initializenetshroutingipripsetinterfacedata.Item(9).DisplayName = "Tag"
        Initializenetshroutingipripsetinterfacedata.Item(9).Switch = "tag="
        ' Tag is a plain text box with no list.
        Initializenetshroutingipripsetinterfacedata.Item(9).InputControlType = InputControlTypeEnum.TextBox
        Initializenetshroutingipripsetinterfacedata.Item(9).AutoQuote = True
        Initializenetshroutingipripsetinterfacedata.Item(9).ConcatenateTextValueToPrevText = True
        Initializenetshroutingipripsetinterfacedata.Item(9).PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        Initializenetshroutingipripsetinterfacedata.Item(9).SyntaxPosition = 16

        Initializenetshroutingipripsetinterfacedata.Item(10).Index = 10
        Initializenetshroutingipripsetinterfacedata.Item(10).DisplayName = "Unicast"
        Initializenetshroutingipripsetinterfacedata.Item(10).Switch = "unicast="
        Initializenetshroutingipripsetinterfacedata.Item(10).InputControlType = InputControlTypeEnum.TextAndComboBox
        Initializenetshroutingipripsetinterfacedata.Item(10).AutoQuote = True
        ' Three unicast choices, Count 3 with ReDim Item(2); the short tokens 'also', 'only' and
        ' 'disable' are the values, and the longer labels are for display.
        Initializenetshroutingipripsetinterfacedata.Item(10).ComboBoxItems.Count = 3
        ReDim Initializenetshroutingipripsetinterfacedata.Item(10).ComboBoxItems.Item(2)
        Initializenetshroutingipripsetinterfacedata.Item(10).ComboBoxItems.Item(0).DisplayName = "Also use Unicast Mode"
        Initializenetshroutingipripsetinterfacedata.Item(10).ComboBoxItems.Item(0).Switch = "also"
        Initializenetshroutingipripsetinterfacedata.Item(10).ComboBoxItems.Item(1).DisplayName = "Only use Unicast Mode"
        Initializenetshroutingipripsetinterfacedata.Item(10).ComboBoxItems.Item(1).Switch = "only"
        Initializenetshroutingipripsetinterfacedata.Item(10).ComboBoxItems.Item(2).DisplayName = "Disable Unicast Mode"
        Initializenetshroutingipripsetinterfacedata.Item(10).ComboBoxItems.Item(2).Switch = "disable"
        Initializenetshroutingipripsetinterfacedata.Item(10).ConcatenateTextValueToPrevText = True
        Initializenetshroutingipripsetinterfacedata.Item(10).PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        Initializenetshroutingipripsetinterfacedata.Item(10).SyntaxPosition = 17

        Initializenetshroutingipripsetinterfacedata.Item(11).Index = 11
        Initializenetshroutingipripsetinterfacedata.Item(11).DisplayName = "Accept Filter Mode"
        Initializenetshroutingipripsetinterfacedata.Item(11).Switch = "accfiltmode="
        Initializenetshroutingipripsetinterfacedata.Item(11).InputControlType = InputControlTypeEnum.TextAndComboBox
        Initializenetshroutingipripsetinterfacedata.Item(11).AutoQuote = True
        ' Accept and announce filter modes carry the same three entries, include, exclude and
        ' disable, but each list is built separately, so editing one leaves the other unchanged.
        Initializenetshroutingipripsetinterfacedata.Item(11).ComboBoxItems.Count = 3
        ReDim Initializenetshroutingipripsetinterfacedata.Item(11).ComboBoxItems.Item(2)
        Initializenetshroutingipripsetinterfacedata.Item(11).ComboBoxItems.Item(0).DisplayName = "Include"
        Initializenetshroutingipripsetinterfacedata.Item(11).ComboBoxItems.Item(0).Switch = "include"
        Initializenetshroutingipripsetinterfacedata.Item(11).ComboBoxItems.Item(1).DisplayName = "Exclude"
        Initializenetshroutingipripsetinterfacedata.Item(11).ComboBoxItems.Item(1).Switch = "exclude"
        Initializenetshroutingipripsetinterfacedata.Item(11).ComboBoxItems.Item(2).DisplayName = "Disable"
        Initializenetshroutingipripsetinterfacedata.Item(11).ComboBoxItems.Item(2).Switch = "disable"
        Initializenetshroutingipripsetinterfacedata.Item(11).ConcatenateTextValueToPrevText = True
        ' Both filter modes use the group 5 color.
        Initializenetshroutingipripsetinterfacedata.Item(11).PermanentBgColor = globalItemGroup_5_BackgroundColoR_
        Initializenetshroutingipripsetinterfacedata.Item(11).SyntaxPosition = 18

        Initializenetshroutingipripsetinterfacedata.Item(12).Index = 12
        Initializenetshroutingipripsetinterfacedata.Item(12).DisplayName = "Announce Filter Mode"
        Initializenetshroutingipripsetinterfacedata.Item(12).Switch = "annfiltmode="
        Initializenetshroutingipripsetinterfacedata.Item(12).InputControlType = InputControlTypeEnum.TextAndComboBox
        Initializenetshroutingipripsetinterfacedata.Item(12).AutoQuote = True
        ' Same three-slot layout as the accept filter mode list: Count 3, ReDim Item(2).
        Initializenetshroutingipripsetinterfacedata.Item(12).ComboBoxItems.Count = 3
        ReDim Initializenetshroutingipripsetinterfacedata.Item(12).ComboBoxItems.Item(2)
        Initializenetshroutingipripsetinterfacedata.Item(12).ComboBoxItems.Item(0).DisplayName = "Include"
        Initializenetshroutingipripsetinterfacedata.Item(12).ComboBoxItems.Item(0).Switch = "include"
        Initializenetshroutingipripsetinterfacedata.Item(12).ComboBoxItems.Item(1).DisplayName = "Exclude"
        Initializenetshroutingipripsetinterfacedata.Item(12).ComboBoxItems.Item(1).Switch = "exclude"
        Initializenetshroutingipripsetinterfacedata.Item(12).ComboBoxItems.Item(2).DisplayName = "Disable"
        Initializenetshroutingipripsetinterfacedata.Item(12).ComboBoxItems.Item(2).Switch = "disable"
        Initializenetshroutingipripsetinterfacedata.Item(12).ConcatenateTextValueToPrevText = True
        Initializenetshroutingipripsetinterfacedata.Item(12).PermanentBgColor = globalItemGroup_5_BackgroundColoR_
        Initializenetshroutingipripsetinterfacedata.Item(12).SyntaxPosition = 19

        Initializenetshroutingipripsetinterfacedata.Item(13).Index = 13
        Initializenetshroutingipripsetinterfacedata.Item(13).DisplayName = "Password"
        Initializenetshroutingipripsetinterfacedata.Item(13).Switch = "password="
        Initializenetshroutingipripsetinterfacedata.Item(13).InputControlType = InputControlTypeEnum.TextBox
        Initializenetshroutingipripsetinterfacedata.Item(13).AutoQuote = True
        ' This is the only entry in the collection with IsPassword set.
        Initializenetshroutingipripsetinterfacedata.Item(13).IsPassword = True
        Initializenetshroutingipripsetinterfacedata.Item(13).ConcatenateTextValueToPrevText = True
        ' The password alone takes the group 6 color.
        Initializenetshroutingipripsetinterfacedata.Item(13).PermanentBgColor = globalItemGroup_6_BackgroundColoR_
        Initializenetshroutingipripsetinterfacedata.Item(13).SyntaxPosition = 20

        Initializenetshroutingipripsetinterfacedata.Item(14).Index = 14
        Initializenetshroutingipripsetinterfacedata.Item(14).DisplayName = "Help"
        ' Help here uses '/?' together with IsHelpItem and the shared help color, whereas the
        ' menu-level help entries use '?' and leave IsHelpItem unset.
        Initializenetshroutingipripsetinterfacedata.Item(14).Switch = "/?"
        Initializenetshroutingipripsetinterfacedata.Item(14).ExecuteOnDBLClick = True
        Initializenetshroutingipripsetinterfacedata.Item(14).PermanentBgColor = globalHelpItemBackgroundColoR_
        Initializenetshroutingipripsetinterfacedata.Item(14).IsHelpItem = True
        ' Position 21 follows the password at 20, keeping help last in syntax order.
        Initializenetshroutingipripsetinterfacedata.Item(14).SyntaxPosition = 21

        ' The set menu calls this while it is being built and keeps the result as its interface
        ' entry's children.
        Return Initializenetshroutingipripsetinterfacedata

    End Function

End Module
