''' <summary>
''' Builds the argument list for the WINS log-parameters setting: two optional combo boxes, for
''' database-change logging and event logging, plus a help entry, at positions 6 to 8. Each combo
''' box maps readable labels to "0" or "1". The entry order differs between the two: the default
''' comes first in one and second in the other. The collection ends its branch.
''' </summary>
Module WINS_Server_Set_LogParameters
    Function InitializeNetshWINSServerSetLogParametersData() As MyCommandItemCollection

        Dim MyCmdItmCol As New MyCommandItemCollection
        With MyCmdItmCol
            .Count = 3
            ' Three slots, indices 0 to 2, matching Count = 3.
            ReDim .Item(2)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh WINS Server Set LogParameters"

            With .Item(0)
                .index = 0
                .DisplayName = "DB Change"
                .Switch = "dbchange="
                .InputControlType = InputControlTypeEnum.ComboBox
                .AutoQuote = True
                .ComboBoxItems.Count = 2
                ReDim .ComboBoxItems.Item(1)
                .ComboBoxItems.Item(0).DisplayName = "Log Database changes to JET log files (Default)"
                ' For dbchange the default entry is listed first and holds "1", while "Reset" is
                ' second and holds "0". Entry order does not follow the numeric value.
                .ComboBoxItems.Item(0).Switch = "1"
                .ComboBoxItems.Item(1).DisplayName = "Reset"
                .ComboBoxItems.Item(1).Switch = "0"
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .syntaxposition = 6
            End With

            With .Item(1)
                .index = 1
                .DisplayName = "Event"
                .Switch = "event="
                .InputControlType = InputControlTypeEnum.ComboBox
                .AutoQuote = True
                .ComboBoxItems.Count = 2
                ReDim .ComboBoxItems.Item(1)
                .ComboBoxItems.Item(0).DisplayName = "Log detailed events to system event log"
                .ComboBoxItems.Item(0).Switch = "1"
                ' For event the order is reversed from dbchange: the detailed-logging entry ("1")
                ' comes first, and the default reset ("0") comes second.
                .ComboBoxItems.Item(1).DisplayName = "Reset (Default)"
                .ComboBoxItems.Item(1).Switch = "0"
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .syntaxposition = 7
            End With

            With .Item(2)
                .index = 2
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                ' Help comes after both combo boxes, at position 8.
                .syntaxposition = 8
            End With

        End With

        Return MyCmdItmCol

    End Function
End Module
