Namespace Passwordstate

    Public Class SecurityAdmin

        ' True when the signed-in user holds Role as a security administrator.
        Public Shared Function QueryIfSecurityAdminRole(ByVal Role As String) As Boolean
            Return QueryIfSecurityAdminRole(HttpContext.Current.Session("UserID"), Role)
        End Function

        ' True when SecurityAdmins.csv lists UserID (in any case, as accounts are) with Role.
        Public Shared Function QueryIfSecurityAdminRole(ByVal UserID As String, ByVal Role As String) As Boolean
            Return Common.ReadDataFile("SecurityAdmins.csv").Any(Function(fields) fields.Length = 2 AndAlso
                String.Equals(fields(0), UserID, StringComparison.OrdinalIgnoreCase) AndAlso fields(1) = Role)
        End Function

    End Class

End Namespace
