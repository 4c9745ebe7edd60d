' Builds the leaf parameter level for adding a link setting. It holds a required type combo box
' with two choices and a help entry, at fixed positions 7 and 8. The combo labels are descriptive
' names, and each maps to a short switch text.
Option Strict Off
Option Explicit On

Module RemoteAccess_RemoteAccess_Add_Link


Public Function InitializeNetshRemoteAccessRemoteAccessAddLinkData() As MyCommandItemCollection

    With InitializeNetshRemoteAccessRemoteAccessAddLinkData

        .Count = 2
        ' Two slots, indices 0 and 1, to match Count = 2.
        ReDim .Item(1)

        .ExtractDataOfSelectedItemOnly = False
        .IsEndOfBranch = True
        .CurrentlySelectedItemIndex = -1

        .ParentName = "Netsh RemoteAccess Add Link"


        With .Item(0)
            '    •SWC (Software Compression)
            '    •LCP (Link Control Protocol)
            .Index = 0
            .DisplayName = "Type"
            .Switch = "type="
            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = True

            With .ComboBoxItems
                .Count = 2
                ReDim .Item(.Count - 1)
                ' The label shown differs from what is supplied: choosing Software Compression
                ' (MPPC) supplies swc.
                .Item(0).DisplayName = "Software Compression (MPPC)"
                .Item(0).Switch = "swc"
                .Item(1).DisplayName = "Link Control Protocol (PPP)"
                ' Choosing Link Control Protocol (PPP) supplies lcp.
                .Item(1).Switch = "lcp"
            End With

            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With

        ' The help entry has IsHelpItem set and no value; position 8 follows type at 7.
        With .Item(1)
            'Help
            .Index = 1
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 8
        End With

    End With
End Function


End Module
