''' <summary>
''' Declares a module with no members, so it holds no data or code.
''' </summary>
Module Diskpart_Add_Disk
End Module
