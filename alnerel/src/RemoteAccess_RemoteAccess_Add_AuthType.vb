' Builds the leaf parameter level for adding an authentication type. It holds a required type
' combo box listing six protocols and a help entry. It uses fixed positions 7 and 8, is marked end
' of branch and starts with nothing selected. The combo labels are the upper-case protocol names,
' and the switch texts are their lower-case forms.
Option Strict Off
Option Explicit On

Module RemoteAccess_RemoteAccess_Add_AuthType

Public Function InitializeNetshRemoteAccessRemoteAccessAddAuthTypeData() As MyCommandItemCollection

    With InitializeNetshRemoteAccessRemoteAccessAddAuthTypeData

        .Count = 2
        ' Upper bound 1 gives two top-level slots, type and help.
        ReDim .Item(1)

        .ExtractDataOfSelectedItemOnly = False
        .IsEndOfBranch = True
        .CurrentlySelectedItemIndex = -1

        .ParentName = "Netsh RemoteAccess Add AuthType"

        With .Item(0)
            'mode
            '    •PAP (Password Authentication Protocol)
            '    •SPAP (Shiva Password Authentication Protocol)
            '    •MD5CHAP (Message Digest 5 Challenge-Handshake 
            '        Authentication Protocol)
            '    •MSCHAP (Microsoft Challenge-Handshake Authentication 
            '        Protocol)
            '    •MSCHAPv2 (Microsoft Challenge-Handshake 
            '        Authentication Protocol, version 2)
            '    •EAP (Extensible Authentication Protocol)
            .Index = 0
            .DisplayName = "Type"
            .Switch = "type="
            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = True

            ' Six choices, so ReDim .Item(.Count - 1) gives upper bound 5 and slots 0 to 5. A
            ' seventh protocol needs the count raised before it is assigned.
            With .ComboBoxItems
                .Count = 6
                ReDim .Item(.Count - 1)
                .Item(0).DisplayName = "PAP"
                ' Choosing PAP supplies pap; each label here maps to its lower-case switch text.
                .Item(0).Switch = "pap"
                .Item(1).DisplayName = "SPAP"
                .Item(1).Switch = "spap"
                .Item(2).DisplayName = "MD5CHAP"
                .Item(2).Switch = "md5chap"
                .Item(3).DisplayName = "MSCHAP"
                .Item(3).Switch = "mschap"
                .Item(4).DisplayName = "MSCHAPv2"
                .Item(4).Switch = "mschapv2"
                .Item(5).DisplayName = "EAP"
                ' EAP is the last slot, index 5 = Count - 1.
                .Item(5).Switch = "eap"
            End With

            ' Type must be chosen; there is no default choice.
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With

        ' Help uses /? and the help colour at position 8, after the type value.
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
