Namespace Cylaza.Mediware.CAS.Core
    ' The filter of a Retrieve. An empty Criteria means no filter.
    Public Class Criteria
    End Class
End Namespace
