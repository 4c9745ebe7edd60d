''' <summary>
''' Builds the end-of-branch page for tracing: a required quoted component name, a required
''' enabled/disabled combo box taken from Declarations.enabledDisabledCombo_, and a help entry, at
''' fixed syntax positions 7, 8 and 9.
''' </summary>
Module RemoteAccess_RemoteAccess_Set_Tracing

#Region " netsh  RemoteAccess Set Tracing Data Functions "

    Public Function InitializeNetshRemoteAccessRemoteAccessSetTracingData() As MyCommandItemCollection

        Dim locMyCommandItemCollection As MyCommandItemCollection
        With locMyCommandItemCollection
            .Count = 3
            ' ReDim .Item(2) gives slots 0 to 2 for Count = 3.
            ReDim .Item(2)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh RemoteAccess Set Tracing"

        End With

        With locMyCommandItemCollection.Item(0)

            .Index = 0
            .DisplayName = "Component"
            ' Unlike the other switches on these pages, this one starts with a capital letter.
            .Switch = "Component="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7

        End With

        With locMyCommandItemCollection.Item(1)

            .Index = 1
            .DisplayName = "State"
            .Switch = "state="
            .InputControlType = InputControlTypeEnum.ComboBox
            .ComboBoxItems = Declarations.enabledDisabledCombo_
            ' This combo box also sets AutoQuote, which the configuration page's combo box does
            ' not.
            .AutoQuote = True
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 8

        End With

        With locMyCommandItemCollection.Item(2)

            .Index = 2
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = Declarations.globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 9

        End With

        Return locMyCommandItemCollection


    End Function

#End Region

End Module
