Namespace Cylaza.Sysatro.CAS.Domain
    ''' <summary>Values of a dental chart type, tooth or tooth item that the Dental Ordering Master stores.</summary>
    Public Class DentalOrderingDto
        Public Property RadType As String
        Public Property FileName As String
        Public Property PDCode As String
        Public Property Description As String
        Public Property Shortname As String
        Public Property Status As String
        Public Property Coords As String
        Public Property User As String
        Public Property ToothSlno As Integer
        Public Property ItemDesc As String
        Public Property ItemAlias As String
        Public Property ItemStatus As String
        Public Property ItemCoords As String
    End Class
End Namespace
