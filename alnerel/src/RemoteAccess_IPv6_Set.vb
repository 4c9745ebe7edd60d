' Builds the menu level for the IPv6 set commands. Instead of fixed numbers, it takes its syntax
' position from the shared globalNextSyntaxPosition_ counter. The array grows by one entry at a
' time, and Count is set from the last index. The child initializers for prefix and
' routeradvertise also advance that counter. So the counter is reset before each sibling, all five
' entries share one position, and on return the counter sits exactly one above its entry value.
Option Strict Off
Option Explicit On

Module RemoteAccess_IPv6_Set

    Public Function InitializeNetshRemoteAccessIPv6SetData() As MyCommandItemCollection

        With InitializeNetshRemoteAccessIPv6SetData
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1
        End With

        Dim i As Integer
        ' i starts at -1 so the first i = i + 1 yields index 0.
        i = -1

        ' The increment happens once, before any entry is built. If it moved inside the loop-like
        ' steps, siblings would get different positions.
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1

        With InitializeNetshRemoteAccessIPv6SetData
            Dim tmpSyntaxPosition As Integer
            tmpSyntaxPosition = globalNextSyntaxPosition_

            i = i + 1
            ' Each reset undoes whatever the previous child initializer did to the counter.
            ' Example: entering with 4 gives tmpSyntaxPosition 5. The prefix child raises the
            ' counter to 6. The next reset puts it back to 5 before routeradvertise runs.
            globalNextSyntaxPosition_ = tmpSyntaxPosition

            ' ReDim Preserve grows the array to upper bound i and keeps the entries already filled
            ' in.
            ReDim Preserve .Item(i)

            With .Item(i)
                .DisplayName = "Access"
                .FullName = "Whether Clients can Access beyond the Remote Access Server."
                '            access {enable | disable}
                .SyntaxPosition = tmpSyntaxPosition
                .Switch = "access"
                .Index = i

                .SubCommandsCollection = InitializeNetshRemoteAccessIPv6SetAccessData

            End With

            i = i + 1
            globalNextSyntaxPosition_ = tmpSyntaxPosition

            ReDim Preserve .Item(i)

            With .Item(i)
                .DisplayName = "Negotiation"
                .FullName = "Whether IPv6 is Negotiated for Client Remote Access Connections"

                '            negotiation {allow | deny}
                .SyntaxPosition = tmpSyntaxPosition
                .Switch = "negotiation"
                .Index = i

                ' This child level does not change globalNextSyntaxPosition_, but the reset before
                ' the next entry is harmless either way.
                .SubCommandsCollection = InitializeNetshRemoteAccessIPv6SetNegotiationData
            End With

            i = i + 1
            globalNextSyntaxPosition_ = tmpSyntaxPosition

            ReDim Preserve .Item(i)

            With .Item(i)
                .DisplayName = "Prefix"
                .FullName = "Prefix used by the RAS Server"

                '            prefix <prefix> [lifetime = <lifetime>]
                .SyntaxPosition = tmpSyntaxPosition
                .Switch = "prefix"
                .Index = i

                ' The prefix child reads the counter just reset to tmpSyntaxPosition. With 5 here,
                ' its entries land at 7, 8 and 9.
                .SubCommandsCollection = InitializeNetshRemoteAccessIPv6SetPrefixData
            End With

            i = i + 1
            globalNextSyntaxPosition_ = tmpSyntaxPosition

            ReDim Preserve .Item(i)

            With .Item(i)
                .DisplayName = "router advertise"
                '     routeradvertise {enable | disable}
                .SyntaxPosition = tmpSyntaxPosition
                .Switch = "routeradvertise"
                .Index = i

                ' The routeradvertise child raises the counter again. With 5 here, its entries
                ' land at 7 and 8.
                .SubCommandsCollection = InitializeNetshRemoteAccessIPv6SetRouterAdvertiseData

            End With

            i = i + 1
            globalNextSyntaxPosition_ = tmpSyntaxPosition

            ReDim Preserve .Item(i)

            With .Item(i)
                .DisplayName = "Help"
                .SyntaxPosition = tmpSyntaxPosition
                .Switch = "?"
                .Index = i
                .ExecuteOnDBLClick = True

            End With

            ' i ends at 4 after five entries, so Count is 5.
            .Count = i + 1

        End With

    End Function


End Module
