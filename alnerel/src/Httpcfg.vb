' Builds the httpcfg command tree across several modules. Two selector collections, query and
' delete, each offer iplisten, ssl and urlacl choices at syntax position 3. Leaf collections hold
' the fields of each choice at positions 4 and up. Set SSL and set URL ACL are leaf collections as
' well. The selectors call the leaf initializers while filling their items, and every function
' fills its own return value in place, appending items with ReDim Preserve and setting Count from
' the last index at the end.
#Region "Httpcfg_Set_SSL"
''' <summary>
''' Ten fields in a fixed order, all optional except the IP address. Two of them, the check mode and
''' the flags, are combo boxes; the rest are text boxes.
''' </summary>
Module Httpcfg_Set_SSL

    Public Function InitializeHttpcfgSetSSLData() As MyCommandItemCollection
        With InitializeHttpcfgSetSSLData
            ' As with the other leaf collections, extraction covers all fields rather than only
            ' the selected one, and IsEndOfBranch marks the bottom level.
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True

            ' -1 lies outside the 0 to 9 index range assigned below.
            .CurrentlySelectedItemIndex = -1

            Dim myItem As New MyCommandItem

            Dim curCount As Integer = -1
            ' The counter starts at 3 and is bumped before each field, so the ten fields take
            ' positions 4 to 13 against indices 0 to 9.
            Dim syntaxPos As Integer = 3

            '------------------------
            With myItem

                '/////////////////////////////////////
                '/ Syntax item
                '/////////////////////////////////////

                myItem = InitializeMyCommandItem()

                curCount += 1
                syntaxPos += 1

                .Index = curCount
                .DisplayName = "IP Address"
                .Switch = "-i"

                ' The IP address is the only required field in this collection.
                .IsRequired = True

                .InputControlType = InputControlTypeEnum.TextBox

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = syntaxPos

                ' The array is grown by one slot, keeping earlier entries, before the new item is
                ' written at index curCount.
                ReDim Preserve InitializeHttpcfgSetSSLData.Item(curCount)
                InitializeHttpcfgSetSSLData.Item(curCount) = myItem

            End With

            '------------------------
            With myItem

                '/////////////////////////////////////
                '/ Syntax item
                '/////////////////////////////////////

                myItem = InitializeMyCommandItem()

                curCount += 1
                syntaxPos += 1

                .Index = curCount
                .DisplayName = "SSL Certificate Hash"
                ' A plain text box with no quoting, unlike the GUID field that follows.
                .Switch = "-h"

                .InputControlType = InputControlTypeEnum.TextBox

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = syntaxPos

                ReDim Preserve InitializeHttpcfgSetSSLData.Item(curCount)
                InitializeHttpcfgSetSSLData.Item(curCount) = myItem

            End With

            '------------------------
            With myItem

                '/////////////////////////////////////
                '/ Syntax item
                '/////////////////////////////////////

                myItem = InitializeMyCommandItem()

                curCount += 1
                syntaxPos += 1

                .Index = curCount
                .DisplayName = "Owning Application GUID"
                .Switch = "-g"

                .InputControlType = InputControlTypeEnum.TextBox

                ' AlwaysQuote is set only on this GUID field, whereas the ConvLog path fields use
                ' AutoQuote.
                .AlwaysQuote = True

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = syntaxPos

                ReDim Preserve InitializeHttpcfgSetSSLData.Item(curCount)
                InitializeHttpcfgSetSSLData.Item(curCount) = myItem

            End With

            '------------------------
            With myItem

                '/////////////////////////////////////
                '/ Syntax item
                '/////////////////////////////////////

                myItem = InitializeMyCommandItem()

                curCount += 1
                syntaxPos += 1

                .Index = curCount
                .DisplayName = "Certificate Store Name"
                ' The store name is a free-text box with no value list.
                .Switch = "-c"

                .InputControlType = InputControlTypeEnum.TextBox

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = syntaxPos

                ReDim Preserve InitializeHttpcfgSetSSLData.Item(curCount)
                InitializeHttpcfgSetSSLData.Item(curCount) = myItem

            End With

            '------------------------
            With myItem

                '/////////////////////////////////////
                '/ Syntax item
                '/////////////////////////////////////

                myItem = InitializeMyCommandItem()

                curCount += 1
                syntaxPos += 1

                .Index = curCount
                .DisplayName = "Certificate Check Mode"
                .Switch = "-m"

                '/ Put items to combo box
                .ComboBoxItems.Item = New MyComboBoxItemStruct(3) {}
                .ComboBoxItems.Count = 4

                .ComboBoxItems.Item(0).DisplayName = "Client certificate will not be verified for revocation."
                .ComboBoxItems.Item(0).Switch = "0x00000001"

                .ComboBoxItems.Item(1).DisplayName = "Use cached client certificate revocation."
                .ComboBoxItems.Item(1).Switch = "0x00000002"

                .ComboBoxItems.Item(2).DisplayName = "Enable revocation freshness time."
                .ComboBoxItems.Item(2).Switch = "0x00000004"

                .ComboBoxItems.Item(3).DisplayName = "No usage check."
                .ComboBoxItems.Item(3).Switch = "0x00010000"

                ' No ConcatenateTextValueToPrevText is set on this combo box, unlike the ConvLog
                ' combo boxes.
                .InputControlType = InputControlTypeEnum.ComboBox

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = syntaxPos

                ReDim Preserve InitializeHttpcfgSetSSLData.Item(curCount)
                InitializeHttpcfgSetSSLData.Item(curCount) = myItem

            End With

            '------------------------
            With myItem

                '/////////////////////////////////////
                '/ Syntax item
                '/////////////////////////////////////

                myItem = InitializeMyCommandItem()

                curCount += 1
                syntaxPos += 1

                .Index = curCount
                .DisplayName = "Revocation Freshness Time (Seconds)"
                ' The unit is stated only in the display name; the text box places no limit on the
                ' value typed.
                .Switch = "-r"

                .InputControlType = InputControlTypeEnum.TextBox

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = syntaxPos

                ReDim Preserve InitializeHttpcfgSetSSLData.Item(curCount)
                InitializeHttpcfgSetSSLData.Item(curCount) = myItem

            End With

            '------------------------
            With myItem

                '/////////////////////////////////////
                '/ Syntax item
                '/////////////////////////////////////

                myItem = InitializeMyCommandItem()

                curCount += 1
                syntaxPos += 1

                .Index = curCount
                .DisplayName = "Url Retrieval Timeout (Milliseconds)"
                ' The unit is again stated only in the display name, so the text box accepts any
                ' text.
                .Switch = "-x"

                .InputControlType = InputControlTypeEnum.TextBox

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = syntaxPos

                ReDim Preserve InitializeHttpcfgSetSSLData.Item(curCount)
                InitializeHttpcfgSetSSLData.Item(curCount) = myItem

            End With

            '------------------------
            With myItem

                '/////////////////////////////////////
                '/ Syntax item
                '/////////////////////////////////////

                myItem = InitializeMyCommandItem()

                curCount += 1
                syntaxPos += 1

                .Index = curCount
                .DisplayName = "SSL Control ID"
                ' This field and the store name that follows are plain optional text boxes.
                .Switch = "-t"

                .InputControlType = InputControlTypeEnum.TextBox

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = syntaxPos

                ReDim Preserve InitializeHttpcfgSetSSLData.Item(curCount)
                InitializeHttpcfgSetSSLData.Item(curCount) = myItem

            End With

            '------------------------
            With myItem

                '/////////////////////////////////////
                '/ Syntax item
                '/////////////////////////////////////

                myItem = InitializeMyCommandItem()

                curCount += 1
                syntaxPos += 1

                .Index = curCount
                .DisplayName = "SSL Control Store Name"
                .Switch = "-n"

                .InputControlType = InputControlTypeEnum.TextBox

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = syntaxPos

                ReDim Preserve InitializeHttpcfgSetSSLData.Item(curCount)
                InitializeHttpcfgSetSSLData.Item(curCount) = myItem

            End With

            '------------------------
            With myItem

                '/////////////////////////////////////
                '/ Syntax item
                '/////////////////////////////////////

                myItem = InitializeMyCommandItem()

                curCount += 1
                syntaxPos += 1

                .Index = curCount
                .DisplayName = "Flags"
                .Switch = "-f"

                '/ Put items to combo box
                .ComboBoxItems.Item = New MyComboBoxItemStruct(2) {}
                .ComboBoxItems.Count = 3

                .ComboBoxItems.Item(0).DisplayName = "Use DS Mapper."
                .ComboBoxItems.Item(0).Switch = "0x00000001"

                .ComboBoxItems.Item(1).DisplayName = "Negotiate Client certificate."
                .ComboBoxItems.Item(1).Switch = "0x00000002"

                .ComboBoxItems.Item(2).DisplayName = "Do not route to raw ISAPI filters."
                .ComboBoxItems.Item(2).Switch = "0x00000004"

                .InputControlType = InputControlTypeEnum.ComboBox

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = syntaxPos

                ReDim Preserve InitializeHttpcfgSetSSLData.Item(curCount)
                ' This is the tenth and last field, at index 9 and position 13.
                InitializeHttpcfgSetSSLData.Item(curCount) = myItem

            End With

            '------------------------
            .Count = curCount + 1

        End With
    End Function

End Module
#End Region

#Region "Httpcfg_Set_UrlACL"
''' <summary>
''' Two fields, URL and ACL, both required, at positions 4 and 5 and indices 0 and 1.
''' </summary>
Module Httpcfg_Set_UrlACL

    Public Function InitializeHttpcfgSetUrlACLData() As MyCommandItemCollection
        With InitializeHttpcfgSetUrlACLData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True

            .CurrentlySelectedItemIndex = -1

            Dim myItem As New MyCommandItem

            Dim curCount As Integer = -1
            Dim syntaxPos As Integer = 3

            '------------------------
            With myItem

                '/////////////////////////////////////
                '/ Syntax item
                '/////////////////////////////////////

                myItem = InitializeMyCommandItem()

                curCount += 1
                syntaxPos += 1

                .Index = curCount
                .DisplayName = "Fully Qualified URL"
                .Switch = "-u"

                ' Required here and in the delete URL ACL collection, but not in the query URL ACL
                ' collection.
                .IsRequired = True

                .InputControlType = InputControlTypeEnum.TextBox

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = syntaxPos

                ReDim Preserve InitializeHttpcfgSetUrlACLData.Item(curCount)
                InitializeHttpcfgSetUrlACLData.Item(curCount) = myItem

            End With

            '------------------------
            With myItem

                '/////////////////////////////////////
                '/ Syntax item
                '/////////////////////////////////////

                myItem = InitializeMyCommandItem()

                curCount += 1
                syntaxPos += 1

                .Index = curCount
                .DisplayName = "ACL"
                .Switch = "-a"

                ' The ACL field is also required and has no value list or quoting.
                .IsRequired = True

                .InputControlType = InputControlTypeEnum.TextBox

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = syntaxPos

                ReDim Preserve InitializeHttpcfgSetUrlACLData.Item(curCount)
                InitializeHttpcfgSetUrlACLData.Item(curCount) = myItem

            End With

            '------------------------
            .Count = curCount + 1

        End With
    End Function

End Module
#End Region

#Region "Httpcfg_Query"
''' <summary>
''' This is a selector collection: ExtractDataOfSelectedItemOnly is True, and its three alternatives
''' share position 3 instead of taking one position each.
''' </summary>
Module Httpcfg_Query

    Public Function InitializeHttpcfgQueryData() As MyCommandItemCollection
        With InitializeHttpcfgQueryData
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1


            Dim curCount As Integer = -1
            ' syntaxPos stays 3 for every item here. The leaf collections under these items start
            ' their own fields at 4.
            Dim syntaxPos As Integer = 3

            '//////////////////////////////
            '/ IP Listen item
            '//////////////////////////////
            curCount += 1
            ReDim Preserve .Item(curCount)
            .Item(curCount).DisplayName = "IP listen"
            .Item(curCount).SyntaxPosition = syntaxPos
            .Item(curCount).Switch = "iplisten"
            .Item(curCount).Index = curCount
            ' ExecuteOnDBLClick is set on all three query items but on none of the delete items.
            .Item(curCount).ExecuteOnDBLClick = True

            ' The sub-collection is built by calling the leaf initializer right here. It exists as
            ' soon as this query collection is built.
            .Item(curCount).SubCommandsCollection = Httpcfg_Query_IPListen.InitializeHttpcfgQueryIPListenData()

            '//////////////////////////////
            '/ SSL item
            '//////////////////////////////
            curCount += 1
            ReDim Preserve .Item(curCount)
            .Item(curCount).DisplayName = "SSL"
            .Item(curCount).SyntaxPosition = syntaxPos
            .Item(curCount).Switch = "ssl"
            .Item(curCount).Index = curCount
            .Item(curCount).ExecuteOnDBLClick = True

            .Item(curCount).SubCommandsCollection = Httpcfg_Query_IPListen.InitializeHttpcfgQueryIPListenData()

            '//////////////////////////////
            '/ URL ACL item
            '//////////////////////////////
            curCount += 1
            ReDim Preserve .Item(curCount)
            .Item(curCount).DisplayName = "URL ACL"
            .Item(curCount).SyntaxPosition = syntaxPos
            .Item(curCount).Switch = "urlacl"
            .Item(curCount).Index = curCount
            .Item(curCount).ExecuteOnDBLClick = True

            ' The URL ACL item takes its sub-collection from the query URL ACL initializer, which
            ' holds one optional URL field.
            .Item(curCount).SubCommandsCollection = Httpcfg_Query_UrlACL.InitializeHttpcfgQueryUrlACLData()

            ' Three alternatives end with curCount 2, giving Count 3.
            .Count = curCount + 1

        End With
    End Function

End Module
#End Region

#Region "Httpcfg_Query_UrlACL"
''' <summary>
''' A single URL field at index 0 and position 4, not marked required.
''' </summary>
Module Httpcfg_Query_UrlACL

    Public Function InitializeHttpcfgQueryUrlACLData() As MyCommandItemCollection
        With InitializeHttpcfgQueryUrlACLData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True

            .CurrentlySelectedItemIndex = -1

            Dim myItem As New MyCommandItem

            Dim curCount As Integer = -1
            Dim syntaxPos As Integer = 3

            '------------------------
            With myItem

                '/////////////////////////////////////
                '/ Syntax item
                '/////////////////////////////////////

                myItem = InitializeMyCommandItem()

                curCount += 1
                syntaxPos += 1

                .Index = curCount
                .DisplayName = "Fully Qualified URL"
                .Switch = "-u"

                .InputControlType = InputControlTypeEnum.TextBox

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = syntaxPos

                ReDim Preserve InitializeHttpcfgQueryUrlACLData.Item(curCount)
                InitializeHttpcfgQueryUrlACLData.Item(curCount) = myItem

            End With


            '------------------------
            .Count = curCount + 1

        End With
    End Function

End Module
#End Region

#Region "Httpcfg_Query_IPListen"
''' <summary>
''' A single optional IP address text box at index 0 and position 4.
''' </summary>
Module Httpcfg_Query_IPListen

    Public Function InitializeHttpcfgQueryIPListenData() As MyCommandItemCollection
        With InitializeHttpcfgQueryIPListenData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True

            .CurrentlySelectedItemIndex = -1

            Dim myItem As New MyCommandItem

            Dim curCount As Integer = -1
            Dim syntaxPos As Integer = 3

            '------------------------
            With myItem

                '/////////////////////////////////////
                '/ Syntax item
                '/////////////////////////////////////

                myItem = InitializeMyCommandItem()

                curCount += 1
                syntaxPos += 1

                .Index = curCount
                .DisplayName = "IP Address"
                ' It is not required here, unlike the IP address fields of set SSL and delete
                ' iplisten.
                .Switch = "-i"

                .InputControlType = InputControlTypeEnum.TextBox

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = syntaxPos

                ReDim Preserve InitializeHttpcfgQueryIPListenData.Item(curCount)
                InitializeHttpcfgQueryIPListenData.Item(curCount) = myItem

            End With


            '------------------------
            .Count = curCount + 1

        End With
    End Function

End Module
#End Region

#Region "Httpcfg_Delete"
''' <summary>
''' Offers the same three alternatives as the query selector, at the same position 3. None of these
''' items sets ExecuteOnDBLClick.
''' </summary>
Module Httpcfg_Delete

    Public Function InitializeHttpcfgDeleteData() As MyCommandItemCollection
        With InitializeHttpcfgDeleteData
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1


            Dim curCount As Integer = -1
            Dim syntaxPos As Integer = 3

            '//////////////////////////////
            '/ IP Listen item
            '//////////////////////////////
            curCount += 1
            ReDim Preserve .Item(curCount)
            .Item(curCount).DisplayName = "IP listen"
            .Item(curCount).SyntaxPosition = syntaxPos
            .Item(curCount).Switch = "iplisten"
            .Item(curCount).Index = curCount

            ' The sub-collection is built by calling the delete iplisten initializer, whose only
            ' field is a required IP address.
            .Item(curCount).SubCommandsCollection = Httpcfg_Delete_IpListen.InitializeHttpcfgDeleteIpListenData()

            '//////////////////////////////
            '/ SSL item
            '//////////////////////////////
            curCount += 1
            ReDim Preserve .Item(curCount)
            .Item(curCount).DisplayName = "SSL"
            .Item(curCount).SyntaxPosition = syntaxPos
            .Item(curCount).Switch = "ssl"
            .Item(curCount).Index = curCount

            .Item(curCount).SubCommandsCollection = Httpcfg_Delete_IpListen.InitializeHttpcfgDeleteIpListenData()

            '//////////////////////////////
            '/ URL ACL item
            '//////////////////////////////
            curCount += 1
            ReDim Preserve .Item(curCount)
            .Item(curCount).DisplayName = "URL ACL"
            .Item(curCount).SyntaxPosition = syntaxPos
            .Item(curCount).Switch = "urlacl"
            .Item(curCount).Index = curCount

            ' The URL ACL item gets the delete URL ACL collection, whose single URL field is
            ' required.
            .Item(curCount).SubCommandsCollection = Httpcfg_Delete_UrlACL.InitializeHttpcfgDeleteUrlACLData()

            ' Three alternatives give Count 3.
            .Count = curCount + 1

        End With
    End Function

End Module
#End Region

#Region "Httpcfg_Delete_UrlACL"
''' <summary>
''' A single URL field, required, at index 0 and position 4.
''' </summary>
Module Httpcfg_Delete_UrlACL

    Public Function InitializeHttpcfgDeleteUrlACLData() As MyCommandItemCollection
        With InitializeHttpcfgDeleteUrlACLData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True

            .CurrentlySelectedItemIndex = -1

            Dim myItem As New MyCommandItem

            Dim curCount As Integer = -1
            Dim syntaxPos As Integer = 3

            '------------------------
            With myItem

                '/////////////////////////////////////
                '/ Syntax item
                '/////////////////////////////////////

                myItem = InitializeMyCommandItem()

                curCount += 1
                syntaxPos += 1

                .Index = curCount
                .DisplayName = "Fully Qualified URL"
                .Switch = "-u"

                ' This is required, matching the set URL ACL collection.
                .IsRequired = True

                .InputControlType = InputControlTypeEnum.TextBox

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = syntaxPos

                ReDim Preserve InitializeHttpcfgDeleteUrlACLData.Item(curCount)
                InitializeHttpcfgDeleteUrlACLData.Item(curCount) = myItem

            End With


            '------------------------
            .Count = curCount + 1

        End With
    End Function

End Module
#End Region

#Region "Httpcfg_Delete_IpListen"
''' <summary>
''' A single IP address field, required, at index 0 and position 4.
''' </summary>
Module Httpcfg_Delete_IpListen

    Public Function InitializeHttpcfgDeleteIpListenData() As MyCommandItemCollection
        With InitializeHttpcfgDeleteIpListenData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True

            .CurrentlySelectedItemIndex = -1

            Dim myItem As New MyCommandItem

            Dim curCount As Integer = -1
            Dim syntaxPos As Integer = 3

            '------------------------
            With myItem

                '/////////////////////////////////////
                '/ Syntax item
                '/////////////////////////////////////

                myItem = InitializeMyCommandItem()

                curCount += 1
                syntaxPos += 1

                .Index = curCount
                .DisplayName = "IP Address"
                .Switch = "-i"

                ' This is required, unlike the matching field in the query iplisten collection.
                .IsRequired = True

                .InputControlType = InputControlTypeEnum.TextBox

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = syntaxPos

                ReDim Preserve InitializeHttpcfgDeleteIpListenData.Item(curCount)
                InitializeHttpcfgDeleteIpListenData.Item(curCount) = myItem

            End With


            '------------------------
            .Count = curCount + 1

        End With
    End Function

End Module
#End Region
