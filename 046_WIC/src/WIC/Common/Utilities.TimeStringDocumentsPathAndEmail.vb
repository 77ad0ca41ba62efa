Namespace WIC.Common

    Partial Public Class Utilities

        ''' <summary>
        ''' A clock time as the stored 24-hour "HHmm" text, e.g. 9:30 AM gives "0930" and 2:15 PM
        ''' gives "1415". Text such as "9:30 AM" is read as a time first.
        ''' </summary>
        Public Shared Function ConvertTimeToString(ByVal value As Date) As String
            Return value.ToString("HHmm", System.Globalization.CultureInfo.InvariantCulture)
        End Function

        ''' <summary>
        ''' The folder merged documents are saved in: Documents beside the program's Templates and
        ''' Reports folders (..\Documents\ from the program folder), created when missing.
        ''' </summary>
        Public Shared Function GetDocumentsPath() As String
            Dim path As String = System.IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..\Documents\")
            System.IO.Directory.CreateDirectory(path)
            Return path
        End Function

        ''' <summary>
        ''' True for an address of the form name@domain.tld with no spaces, e.g. "ann@clinic.org";
        ''' False for Nothing, blank text, "ann@clinic" or "ann clinic.org".
        ''' </summary>
        Public Shared Function IsEmailAddressValid(ByVal emailAddress As String) As Boolean
            If emailAddress Is Nothing Then Return False
            Return System.Text.RegularExpressions.Regex.IsMatch(emailAddress.Trim(), "^[^@\s]+@[^@\s]+\.[^@\s]+$")
        End Function

    End Class

End Namespace
