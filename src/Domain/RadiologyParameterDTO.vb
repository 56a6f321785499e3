Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>
    ''' Radiology settings of one outlet, each "Y" or "N".
    ''' </summary>
    Public Class RadiologyParameterDTO
        ''' <summary>"Y": only accepted orders reach result entry.</summary>
        Public Property orderAcceptenceRequResultEntry As String = "N"
        Public Property ShowProcedure As String = "N"
    End Class

End Namespace
