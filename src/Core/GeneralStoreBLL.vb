Namespace Cylaza.Mediware.CAS.Core
    ''' <summary>
    ''' Declares no members, so it adds no behaviour on its own.
    ''' </summary>
    Public Class GeneralStoreBLL
    End Class
End Namespace
