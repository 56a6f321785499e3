Namespace Cylaza.Mediware.CAS.Core

    Public Class AppsettingsBLL

        ''' <summary>
        ''' The application's PACS flag, "Y" or "N" ("N" when it is not set).
        ''' </summary>
        Public Function IsMediwarePACSEnabled() As String
            Return If(DataAccess.GetValue("SELECT value FROM app_setting WHERE name = 'PACS'"), "N")
        End Function

    End Class

End Namespace
