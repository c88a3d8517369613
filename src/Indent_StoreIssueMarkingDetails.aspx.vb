' Shows the items of one store issue, picked by the ReqNo request value, and lets the user mark
' some or all of them. On first load, loadDefaultValues fills the header text boxes from master
' data, and FillRepeater binds the child rows and formats each MRP label. The Save click reads the
' checked rows' hidden keys into StoreIssueMarkingDto objects and passes them to IndentBLL with an
' all-marked flag. Results reach the browser only as script calls, and on save the parent dialog
' is closed after one second.
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls
Imports Cylaza.Mediware.CAS.Core
Imports Cylaza.Mediware.CAS.Domain

Partial Public Class Indent_StoreIssueMarkingDetails
    Inherits System.Web.UI.Page
    Private _StkBll As GeneralStoreBLL = New GeneralStoreBLL()
    ''' <summary>
    ''' Child rows bound to RptChildItemDetails.
    ''' </summary>
    Private _DtList As DataTable = New DataTable()
    ''' <summary>
    ''' Master rows; only the first row fills the header.
    ''' </summary>
    Private _DtLists As DataTable = New DataTable()
    Private _GenFun As GenFunction = New GenFunction()


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        _GenFun.CheckSession()
        ' Binding only on the first request lets the repeater items and their checkbox states come
        ' back from view state on the Save postback; rebinding here would clear the user's checks
        ' before SaveStoreReceipt reads them.
        If Not Page.IsPostBack Then

            FillRepeater()

        End If


        ' Runs on every request, postbacks included.
        _GenFun.RunScript(Me, "DrawMaster();", False)
    End Sub


    Private Sub FillRepeater()
        Try
            Dim objHospital As HospitalDto = New HospitalDto()
            Dim objHospBLL As New HospitalBLL()
            Dim criteria As New Criteria()


            Dim reqnos As String
            If Request.Item("ReqNo").Length > 0 Then
                reqnos = Request.Item("ReqNo")
                ' The header is filled before the child rows are bound; a failure inside
                ' loadDefaultValues is logged there and binding still goes on.
                loadDefaultValues()
                _DtList = (New IndentBLL()).GetChildDataForSRMarkingBySlNo(reqnos)
                RptChildItemDetails.DataSource = _DtList
                RptChildItemDetails.DataBind()
                For i As Integer = 0 To RptChildItemDetails.Items.Count - 1
                    objHospital = objHospBLL.Retrieve(criteria)(0)
                    ' Rewrites each MRP label with HospitalDecimal digits from the first hospital
                    ' record, e.g. "12.5" with 2 decimals becomes "12.50".
                    CType(RptChildItemDetails.Items(i).FindControl("ITN_MRP"), Label).Text = FormatNumber(CType(RptChildItemDetails.Items(i).FindControl("ITN_MRP"), Label).Text, objHospital.HospitalDecimal)
                Next
            End If

        Catch ex As Exception
            Dim _GenFun As New GenFunction
            _GenFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try


    End Sub

    Protected Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        SaveStoreReceipt()
    End Sub


    ''' <summary>
    ''' An empty message hides the message div; otherwise the div shows the text and, unless
    ''' bAutoHide is False, fades out after 6000 ms.
    ''' </summary>
    Private Sub ShowMessage(ByVal sMessage As String, Optional bAutoHide As Boolean = True)
        Dim objGenFun As New GenFunction
        Dim sScript As String
        If sMessage = "" Then
            sScript = "$('#divMessage').html('').hide();"
        Else
            sScript = "$('#divMessage').html('" + sMessage + "');" & _
                    "$('#divMessage').show();"
            If bAutoHide = True Then
                sScript += "$('#divMessage').delay(6000).fadeOut('slow');"
            End If
        End If
        objGenFun.RunScript(Me, sScript, False)
    End Sub

    ''' <summary>
    ''' Builds the marking list from checked rows only, then chooses the all-marked flag by
    ''' comparing the checked count with the repeater's row count.
    ''' </summary>
    Private Sub SaveStoreReceipt()
        Try
            Dim checkCount As Integer = 0
            Dim itemsMarked As Boolean
            Dim allMarkedFlag As String
            Dim Markinglist As List(Of StoreIssueMarkingDto) = New List(Of StoreIssueMarkingDto)

            With RptChildItemDetails

                For i As Integer = 0 To RptChildItemDetails.Items.Count - 1
                    Dim slct As HtmlInputCheckBox = CType(.Items(i).FindControl("chkmarkchild"), HtmlInputCheckBox)
                    If slct.Checked = True Then
                        checkCount = checkCount + 1
                        Dim objitem As StoreIssueMarkingDto = New StoreIssueMarkingDto()

                        ' Keys come from hidden inputs in each repeater item, so every checked
                        ' row's template must contain all five hidden controls.
                        objitem.IT_Code = (CType(.Items(i).FindControl("hidItCode"), HtmlInputHidden).Value)
                        objitem.ITC_Doc_No = (CType(.Items(i).FindControl("hidDocNo"), HtmlInputHidden).Value)
                        objitem.ITC_Doc_Type = (CType(.Items(i).FindControl("hidDocType"), HtmlInputHidden).Value)
                        objitem.ITC_SlNo = (CType(.Items(i).FindControl("hidItcSlno"), HtmlInputHidden).Value)
                        objitem.SicSlno = (CType(.Items(i).FindControl("hidSicSlno"), HtmlInputHidden).Value)

                        Markinglist.Add(objitem)
                    End If
                Next

            End With
            ' With nothing checked, a warning is shown and nothing is saved; the dialog stays
            ' open.
            If checkCount = 0 Then
                _GenFun.RunScript(Me, "ShowError('Warning','Please Select Any Medicine');", False)
                Exit Sub
            Else
                allMarkedFlag = ""
                ' With 5 rows, checking all 5 sends "Y"; checking 3 sends "N".
                If checkCount = RptChildItemDetails.Items.Count Then
                    'Update Flag iff all child items are mrked 
                    allMarkedFlag = "Y"
                Else
                    allMarkedFlag = "N"
                End If
                itemsMarked = (New IndentBLL).SaveSRMarkingData(Markinglist, allMarkedFlag)
            End If
            ' A False result from SaveSRMarkingData shows a warning instead of the success notice,
            ' but both outcomes close the dialog after 1000 ms.
            If itemsMarked = True Then
                _GenFun.RunScript(Me, "ShowError('Info','Items Marked Successfully');", False)
                _GenFun.RunScript(Me, "setTimeout(function(){ParentDialogClose();},1000);", False)
            Else
                _GenFun.RunScript(Me, "ShowError('Warning','No Items for marking');", False)
                _GenFun.RunScript(Me, "setTimeout(function(){ParentDialogClose();},1000);", False)
            End If
        Catch ex As Exception
            ' Failures are logged and shown, and the dialog stays open.
            _GenFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
            _GenFun.RunScript(Me, "ShowError('Error','Items not Marked');", False)
        End Try
    End Sub


    Protected Sub RptChildItemDetails_ItemDataBound(sender As Object, e As RepeaterItemEventArgs) Handles RptChildItemDetails.ItemDataBound

    End Sub
    ''' <summary>
    ''' Queries master data with an empty first argument and the ReqNo value; a DBNull field becomes
    ''' an empty string, and no rows leaves the text boxes unchanged.
    ''' </summary>
    Public Sub loadDefaultValues()
        Try

            _DtLists = (New IndentBLL).GetMasterDataForSRMarking("", Request.Item("ReqNo"))
            If _DtLists.Rows.Count > 0 Then
                txtReqno.Text = IIf(IsDBNull(_DtLists.Rows(0)("IssueNo")), "", _DtLists.Rows(0)("IssueNo"))
                txtIssuedate.Text = IIf(IsDBNull(_DtLists.Rows(0)("IssueDate")), "", _DtLists.Rows(0)("IssueDate"))
                txtIssuedBy.Text = IIf(IsDBNull(_DtLists.Rows(0)("IssuedBy")), "", _DtLists.Rows(0)("IssuedBy"))
                txtIssuedstoe.Text = IIf(IsDBNull(_DtLists.Rows(0)("psc_desc")), "", _DtLists.Rows(0)("psc_desc"))
            End If

        Catch ex As Exception
            Dim _GenFun As New GenFunction
            _GenFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
End Class
