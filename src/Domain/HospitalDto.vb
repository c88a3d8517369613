Namespace Cylaza.Mediware.CAS.Domain
    Public Class HospitalDto
        ' The number of digits the hospital shows after the decimal point.
        Public Property HospitalDecimal As Integer
    End Class
End Namespace
