Namespace Cylaza.Mediware.CAS.Domain
    ' The keys of one issued item row that the department marks as received.
    Public Class StoreIssueMarkingDto
        Public Property IT_Code As String
        Public Property ITC_Doc_No As String
        Public Property ITC_Doc_Type As String
        Public Property ITC_SlNo As String
        Public Property SicSlno As String
    End Class
End Namespace
