Namespace SearchDictDataSetTableAdapters

    ''' <summary>
    ''' Fills the Dictionary table of SearchDictDataSet from SearchDict.txt beside the program: one
    ''' word a line, its columns Word, Plural, PresentParticiple and ThirdPersonPresentSingular
    ''' separated by tabs, each a comma-separated list.
    ''' </summary>
    Partial Public Class DictionaryTableAdapter
        Inherits Global.System.ComponentModel.Component

        Private ReadOnly DataFilePath As String = IO.Path.Combine(My.Application.Info.DirectoryPath, "SearchDict.txt")

        Public Property ClearBeforeFill As Boolean = True

        Public Overridable Function Fill(ByVal dataTable As SearchDictDataSet.DictionaryDataTable) As Integer
            If ClearBeforeFill Then dataTable.Clear()
            For Each line As String In IO.File.ReadAllLines(DataFilePath)
                If line.Length > 0 Then dataTable.Rows.Add(line.Split(ControlChars.Tab))
            Next
            Return dataTable.Rows.Count
        End Function
    End Class
End Namespace
