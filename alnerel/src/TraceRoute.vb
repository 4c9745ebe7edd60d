''' <summary>
''' Builds the traceroute option items in a fixed ten-slot array filled by literal index. The syntax
''' positions are literals too and leave globalNextSyntaxPosition_ untouched. As a result, the
''' target name, first in the array, gets position 10, behind the switches at 2 through 9 and ahead
''' of Help at 11. The collection is a leaf with slot 0 selected and a ParentName of TraceRoute.
''' </summary>
Module TraceRoute

    Public Function InitializeTraceRouteData() As MyCommandItemCollection

        'TRACEROUTE
        With InitializeTraceRouteData
            ' Count is set first and the array sized to Count - 1 = 9, giving slots 0 to 9; adding
            ' an item needs Count raised as well, since writing .Item(10) would throw
            ' IndexOutOfRangeException.
            .Count = 10 : ReDim Preserve .Item(.Count - 1) : .ExtractDataOfSelectedItemOnly = False : .IsEndOfBranch = True : .CurrentlySelectedItemIndex = 0 : .ParentName = "TraceRoute"

            Dim CurrentItem As New MyCommandItem
            ' first entry of the item group (targetname)
            With CurrentItem
                ' Index is a literal here and must match the slot it is stored in, .Item(0).
                .Index = 0
                .DisplayName = "Target Name"

                ' Carries no Switch and is the only required item in this collection.
                .InputControlType = InputControlTypeEnum.TextBox


                .AutoQuote = True
                .IsRequired = True
                ' Uses the group 3 colour, while every switch item below uses group 1.
                .PermanentBgColor = globalItemGroup_3_BackgroundColoR_


                .SyntaxPosition = 10
            End With
            .Item(0) = CurrentItem


            CurrentItem = New MyCommandItem
            With CurrentItem
                .Index = 1
                .DisplayName = "Do Not Resolve Router Addresses To Names"

                .Switch = "-d"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = 2

            End With
            .Item(1) = CurrentItem

            CurrentItem = New MyCommandItem
            With CurrentItem
                .DisplayName = "Maximum Number Of Hops"
                .Switch = "-h"
                .Index = 2

                .InputControlType = InputControlTypeEnum.TextBox

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = 3

            End With
            .Item(2) = CurrentItem


            CurrentItem = New MyCommandItem
            With CurrentItem
                .Index = 3


                .DisplayName = "Loose Source Route Along Host List (IPv4 only)"

                .Switch = "-j"
                ' -j, limited to IPv4, names -6 in its dependency policy, whereas the IPv6-only -R
                ' and -S name -4; each limited option refers to the opposite force switch.
                .DependencyPolicies = "-6^24~14"
                .InputControlType = InputControlTypeEnum.TextBox

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = 4

            End With
            .Item(3) = CurrentItem


            CurrentItem = New MyCommandItem
            With CurrentItem
                .Index = 4


                .DisplayName = "Timeout (Milliseconds)"

                .Switch = "-w"

                .InputControlType = InputControlTypeEnum.TextBox

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 5

            End With
            .Item(4) = CurrentItem



            CurrentItem = New MyCommandItem
            With CurrentItem
                .Index = 5


                .DisplayName = "Trace Round Trip Path (IPv6 only)"

                .Switch = "-R"
                .DependencyPolicies = "-4^24~14"

                .InputControlType = InputControlTypeEnum.CheckBox

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_


                .SyntaxPosition = 6

            End With
            .Item(5) = CurrentItem


            CurrentItem = New MyCommandItem
            With CurrentItem
                .Index = 6
                .DisplayName = "Source Address (IPv6 only)"

                .Switch = "-S"
                .DependencyPolicies = "-4^24~14"

                .InputControlType = InputControlTypeEnum.TextBox

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7

                .AutoQuote = True

            End With
            .Item(6) = CurrentItem


            CurrentItem = New MyCommandItem
            With CurrentItem
                .Index = 7
                .DisplayName = "Force IPv4"

                .Switch = "-4"
                ' The two force switches list each other in ExclusiveList, -4 naming -6 here and
                ' -6 naming -4 below; edit both together to keep the pair symmetric.
                .ExclusiveList = "-6-"


                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 8

            End With
            .Item(7) = CurrentItem


            CurrentItem = New MyCommandItem
            With CurrentItem
                .Index = 8
                .DisplayName = "Force IPv6"

                .Switch = "-6"

                .ExclusiveList = "-4-"

                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 9

            End With
            .Item(8) = CurrentItem

            ' ITEM "Help"
            '-------------------
            CurrentItem = New MyCommandItem
            With CurrentItem
                .Index = 9

                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                ' Position 11 places Help after the target name's 10, while Index 9 keeps it in
                ' the last array slot.
                .SyntaxPosition = 11
            End With
            .Item(9) = CurrentItem

        End With

    End Function

End Module
