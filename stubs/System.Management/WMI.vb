' Stand-in for WMI (Windows Management Instrumentation), a host that this platform lacks: Mono's
' System.Management only throws. Built as System.Management where the build is not on Windows, it
' holds only the members that VellaRen calls and answers from this machine: Win32_UserAccount
' from /etc/passwd, Win32_OperatingSystem from /etc/machine-id and /etc/os-release. Any other
' class gives an empty collection.

''' <summary>The query of all instances of one class.</summary>
Public Class SelectQuery

    Friend ReadOnly ClassName As String

    Public Sub New(ByVal className As String)
        Me.ClassName = className
    End Sub

End Class

Public Class ManagementObjectSearcher

    Private ReadOnly className_ As String

    ''' <summary>A query such as SELECT * FROM Win32_UserAccount: the class is the word after FROM.</summary>
    Public Sub New(ByVal queryString As String)
        Dim words_() As String = queryString.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
        className_ = words_(Array.FindIndex(words_, Function(word_) word_.Equals("FROM", StringComparison.OrdinalIgnoreCase)) + 1)
    End Sub

    Public Sub New(ByVal query As SelectQuery)
        className_ = query.ClassName
    End Sub

    Public Function [Get]() As ManagementObjectCollection
        Dim objects_ As New List(Of ManagementObject)
        Select Case className_.ToUpperInvariant()
            Case "WIN32_USERACCOUNT"
                ' name:password:uid:gid:comment:home:shell; local accounts take the computer's
                ' name as their domain, and an account is disabled where its shell is not one of the
                ' login shells of /etc/shells.
                Dim shells_() As String = ReadLines("/etc/shells")
                For Each line_ As String In ReadLines("/etc/passwd")
                    Dim fields_() As String = line_.Split(":"c)
                    If fields_.Length < 7 Then Continue For
                    objects_.Add(New ManagementObject(New Dictionary(Of String, Object) From {
                        {"Name", fields_(0)}, {"Domain", Environment.MachineName}, {"Description", fields_(4)},
                        {"Disabled", Array.IndexOf(shells_, fields_(6)) < 0}}))
                Next
            Case "WIN32_OPERATINGSYSTEM"
                Dim name_ As String = ""
                For Each line_ As String In ReadLines("/etc/os-release")
                    If line_.StartsWith("NAME=") Then name_ = line_.Substring(5).Trim(""""c, "'"c)
                Next
                objects_.Add(New ManagementObject(New Dictionary(Of String, Object) From {
                    {"SerialNumber", String.Join("", ReadLines("/etc/machine-id")).Trim()}, {"Manufacturer", name_}}))
        End Select
        Return New ManagementObjectCollection(objects_)
    End Function

    Private Shared Function ReadLines(ByVal path_ As String) As String()
        Return If(IO.File.Exists(path_), IO.File.ReadAllLines(path_), New String() {})
    End Function

End Class

Public Class ManagementObjectCollection
    Implements IEnumerable

    Private ReadOnly objects_ As List(Of ManagementObject)

    Friend Sub New(ByVal objects As List(Of ManagementObject))
        objects_ = objects
    End Sub

    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Return objects_.GetEnumerator()
    End Function

End Class

Public Class ManagementObject

    Private ReadOnly properties_ As Dictionary(Of String, Object)

    Friend Sub New(ByVal properties As Dictionary(Of String, Object))
        properties_ = properties
    End Sub

    Default Public ReadOnly Property Item(ByVal propertyName As String) As Object
        Get
            Return properties_(propertyName)
        End Get
    End Property

End Class
