Imports Cylaza.Mediware.CAS.Domain
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Core
    Public Class IndentBLL
        ' The header of the issue sSlNo. An empty sStoreCode takes the issue from any store.
        Public Function GetMasterDataForSRMarking(ByVal sStoreCode As String, ByVal sSlNo As String) As DataTable
            ' The test @store = '' lets an empty sStoreCode match any store. sSlNo must parse as
            ' an integer, or CInt throws before any query runs. The inner join drops an issue
            ' whose psc_code has no row in store.
            Return DataAccess.GetDataTable("SELECT m.sim_issue_no AS IssueNo, to_char(m.sim_issue_date, 'DD/MM/YYYY') AS IssueDate," &
                " m.sim_issued_by AS IssuedBy, s.psc_desc FROM store_issue m JOIN store s ON s.psc_code = m.psc_code" &
                " WHERE (@store = '' OR m.psc_code = @store) AND m.sim_slno = @slno",
                New NpgsqlParameter("store", sStoreCode), New NpgsqlParameter("slno", CInt(sSlNo)))
        End Function

        ' Every item row of the issue sSlNo, marked or not, numbered from 1.
        Public Function GetChildDataForSRMarkingBySlNo(ByVal sSlNo As String) As DataTable
            ' Slno numbers rows 1, 2, … by it_code and then by the document keys. For items T1, T2
            ' and T3, row 2 is T2. The outer ORDER BY keeps the same order.
            Return DataAccess.GetDataTable("SELECT ROW_NUMBER() OVER (ORDER BY it_code, itc_doctype, itc_docno, itc_slno) AS Slno," &
                " itc_alias, itc_desc, it_code, sic_slno, mcc_desc, itc_batchno, to_char(itd_expdate, 'DD/MM/YYYY') AS itd_expdate," &
                " sin_qty, itn_mrp, itc_doctype, itc_docno, itc_slno FROM store_issue_item WHERE sic_slno = @slno ORDER BY Slno",
                New NpgsqlParameter("slno", CInt(sSlNo)))
        End Function

        ' Marks the listed item rows that are still unmarked and, when sFlag is "Y", their issue as fully
        ' marked, in one transaction. True when at least one row was marked.
        Public Function SaveSRMarkingData(ByVal lstMarking As List(Of StoreIssueMarkingDto), ByVal sFlag As String) As Boolean
            ' Counts only the rows actually changed. A row already 'Y' fails the sic_marked = 'N'
            ' test and adds 0.
            Dim iMarked As Integer = 0
            Using con As NpgsqlConnection = DataAccess.OpenConnection()
                ' Any failing update throws before Commit. Disposing the uncommitted transaction
                ' then rolls back every row marked so far.
                Using trans As NpgsqlTransaction = con.BeginTransaction()
                    For Each objItem As StoreIssueMarkingDto In lstMarking
                        Using cmd As New NpgsqlCommand("UPDATE store_issue_item SET sic_marked = 'Y' WHERE sic_slno = @sicslno AND it_code = @itcode" &
                                " AND itc_doctype = @doctype AND itc_docno = @docno AND itc_slno = @itcslno AND sic_marked = 'N'", con, trans)
                            cmd.Parameters.AddWithValue("sicslno", CInt(objItem.SicSlno))
                            cmd.Parameters.AddWithValue("itcode", objItem.IT_Code)
                            cmd.Parameters.AddWithValue("doctype", objItem.ITC_Doc_Type)
                            cmd.Parameters.AddWithValue("docno", objItem.ITC_Doc_No)
                            cmd.Parameters.AddWithValue("itcslno", CInt(objItem.ITC_SlNo))
                            ' For example, ticking rows 1 and 3 of a three-item issue adds 1 and
                            ' then 1, giving 2 and a True result.
                            iMarked += cmd.ExecuteNonQuery()
                        End Using
                    Next
                    ' The issue flag is set whatever iMarked is. With an empty list the ANY array
                    ' is empty, so no issue changes.
                    If sFlag = "Y" Then
                        Using cmd As New NpgsqlCommand("UPDATE store_issue SET sim_marked = 'Y' WHERE sim_slno = ANY(@slnos)", con, trans)
                            ' Distinct sends each issue once, even when many of its items are
                            ' listed.
                            cmd.Parameters.AddWithValue("slnos", lstMarking.Select(Function(objItem) CInt(objItem.SicSlno)).Distinct().ToArray())
                            cmd.ExecuteNonQuery()
                        End Using
                    End If
                    trans.Commit()
                End Using
            End Using
            ' False means that nothing changed: the list was empty or every listed row was already
            ' marked.
            Return iMarked > 0
        End Function
    End Class
End Namespace
