' Implements IPrincipal with members that return the default values of unassigned locals.
Option Compare Text

Imports System.Security.Principal

Public Class MyIPrincipal
    Implements System.Security.Principal.IPrincipal

    Public ReadOnly Property Identity() As System.Security.Principal.IIdentity _
            Implements System.Security.Principal.IPrincipal.Identity
        Get
            ' Never assigned, so Identity returns Nothing.
            Dim currentIdentity As IIdentity
            Return currentIdentity
        End Get
    End Property

    Public Function IsInRole(ByVal role As String) As Boolean Implements _
            System.Security.Principal.IPrincipal.IsInRole
        ' Never assigned, so IsInRole returns False for every role.
        Dim inRole As Boolean
        Return inRole
    End Function
End Class
