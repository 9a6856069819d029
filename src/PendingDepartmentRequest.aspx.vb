' Lists a pharmacy's pending department requests within a date range in a GridView. The first load
' fills both date boxes with today and runs the search, and the search button runs it again.
' SearchPatient builds a SQL condition from session values and the date boxes, passes it to
' IndentBLL, adds a Photo column and binds the grid. The grid's page size comes from a hidden
' height field. The grid's DataBound and RowDataBound handlers then set the table sections, colour
' "High" rows and hide the second column.
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Cylaza.Mediware.CAS.Core
Imports Cylaza.Mediware.CAS.Domain

Partial Public Class Pharmacy_PendingDepartmentRequest
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim genFunc As New GenFunction
        Try
            ' The session check runs before any other work on every request, postbacks included.
            genFunc.CheckSession()
            If Not IsPostBack Then

                RunScript("SetFdate();", True)

                txtFDate.Text = genFunc.GetDateString(Date.Today, "dd/MM/yyyy")
                txtTDate.Text = genFunc.GetDateString(Date.Today, "dd/MM/yyyy")

                SearchPatient()

            End If
            ' Script blocks must be registered again on each request, so the date setup and the
            ' height script are added on postbacks too.
            RunScript("SetFdate();", True)
            RunScript("setHeight();")
        Catch ex As Exception
            ' Errors are only logged, with the method name and raw URL; the page shows no message
            ' here.
            genFunc.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    Private Sub SearchPatient()
        Dim bllIndent As New IndentBLL()
        Dim bllSettings As New SettingsBLL()
        Dim hospitalSettings As New HospitalSettingsDto

        Dim DTAdBill As New DataTable
        Dim objGenFunc As New GenFunction
        Dim strCondbill As String = ""
        Dim fdate As Date
        Dim Success As Boolean
        Dim tdate As Date
        Dim strCondIndentDt As String = ""
        Dim strCondumr As String = ""
        Dim phcode As String = ""


        Dim DTPhcodes As New DataTable
        Dim TDateAD As Date = Date.Today()
        Dim FDateAD As Date = DateAdd(DateInterval.Day, -7, TDateAD)
        Dim pharmacyBLL As New PharmacyBLL()


        ' The grid is cleared before the query, so if the search fails or stops early it stays
        ' empty.
        grdpharmacy.DataSource = Nothing
        grdpharmacy.DataBind()

        Try

            hospitalSettings = bllSettings.GetHospitalSettings()
            DTPhcodes = pharmacyBLL.GetPharmacyByOuCode(Session("PHCode").ToString())
            ' The hospital code condition is always present; without a session value it compares
            ' against an empty string.
            strCondbill &= "STRMEDMAST.SRC_MHCODE  ='" & IIf(Session("HoCode") <> Nothing, Session("HoCode"), "") & "'"
            If DTPhcodes.Rows.Count > 0 Then
                ' Only the first row returned for the session's PHCode supplies the pharmacy code.
                strCondbill &= " and STRMEDMAST.SRC_PHACODE  ='" & IIf(DTPhcodes.Rows(0)("PH_CODE") <> Nothing, DTPhcodes.Rows(0)("PH_CODE").ToString(), "") & "' "
            End If

            ' The search stops only when both boxes are blank before parsing. If both dates then
            ' fail to parse, they are blanked, no date condition is added and the query runs on
            ' the codes alone.
            If txtFDate.Text.ToString().Trim().Length = 0 And txtTDate.Text.ToString().Trim().Length = 0 Then
                grdpharmacy.DataSource = New DataTable
                grdpharmacy.DataBind()

                objGenFunc.RunScript(Me, "ShowError('Warning','Enter any search criteria');", False)
                txtTDate.Focus()
                Exit Sub
            End If

            ' An unparseable from or to date is blanked, so the filter below falls back to the
            ' branch of the other date.
            Success = objGenFunc.ConvertToDate(txtFDate.Text.ToString(), fdate, "dd/MM/yyyy")  ' From date
            If Success = False Then
                txtFDate.Text = ""
            End If


            Success = objGenFunc.ConvertToDate(txtTDate.Text.ToString(), tdate, "dd/MM/yyyy")  ' To date
            If Success = False Then
                txtTDate.Text = ""
            End If



            ' A reversed range collapses to the to date; for example, from 10/05/2024 to
            ' 03/05/2024 becomes 03/05 to 03/05.
            If txtFDate.Text.Trim().Length > 0 AndAlso txtTDate.Text.Trim().Length > 0 AndAlso fdate > tdate Then
                txtFDate.Text = txtTDate.Text
                fdate = tdate
            End If

            ' The bounds cover whole days (00:00:00 to 23:59:59). Invariant culture keeps the
            ' digits in the dd/MM/yyyy form that the TO_DATE mask expects.
            If (txtFDate.Text.ToString().Trim().Length > 0 And txtTDate.Text.ToString().Trim().Length > 0) Then
                strCondbill &= " and  STRMEDMAST.SRD_DATE BETWEEN TO_DATE ('" & fdate.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture) & " 00:00:00',  'dd/MM/yyyy hh24:mi:ss')  " & _
                                "And TO_DATE ('" & tdate.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture) & " 23:59:59',  'dd/MM/yyyy hh24:mi:ss')  "

            End If
            If txtFDate.Text.ToString().Trim().Length > 0 And txtTDate.Text.ToString().Trim().Length = 0 Then
                strCondbill &= " and  STRMEDMAST.SRD_DATE >= TO_DATE ('" & fdate.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture) & " 00:00:00',  'dd/MM/yyyy hh24:mi:ss')   "


            End If
            If txtFDate.Text.ToString().Trim().Length = 0 And txtTDate.Text.ToString().Trim().Length > 0 Then
                strCondbill &= " and  STRMEDMAST.SRD_DATE <= TO_DATE ('" & tdate.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture) & " 23:59:59',  'dd/MM/yyyy hh24:mi:ss')   "


            End If
            DTAdBill = bllIndent.GetPendingDepartmentRequest(strCondbill)

            Dim DtCol As New DataColumn
            DtCol.ColumnName = "Photo"
            ' Each row gets the same default, a folder prefix built from the hospital's web image
            ' path.
            DtCol.DefaultValue = hospitalSettings.WebImagePath & "\PatientPhoto\"
            DTAdBill.Columns.Add(DtCol)
            ' hidHeight is filled on the client; for example, "14.7" gives a page size of 15, and
            ' a value of 1 or less falls back to 11 rows.
            If (Val(hidHeight.Value) > 1) Then
                grdpharmacy.PageSize = CInt(Val(hidHeight.Value))
            Else
                grdpharmacy.PageSize = 11
            End If

            If DTAdBill.Rows.Count = 0 Then
                grdpharmacy.DataSource = DTAdBill
                grdpharmacy.DataBind()
            Else
                grdpharmacy.DataSource = Nothing
                grdpharmacy.DataBind()
                grdpharmacy.DataSource = DTAdBill
                grdpharmacy.DataBind()
            End If

        Catch ex As Exception
            ' The error branch logs the exception and shows the user a generic error dialog.
            DTAdBill.Dispose()
            objGenFunc.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & Web.HttpContext.Current.Request.RawUrl, ex, "", "")
            objGenFunc.RunScript(Me, "ShowError('Error','The pending requests could not be loaded');", False)
        End Try
    End Sub

    Private Sub RunScript(ByVal Script As String, Optional ByVal addScriptTag As Boolean = False)

        If addScriptTag Then
            Script = "$(document).ready(function() { " & "  " & Script & "});"
        End If
        ' The key combines the current second with a random number, so several blocks registered
        ' in the same request get distinct keys. A repeated key would make the later block be
        ' skipped.
        ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), DateTime.Now.ToString("yyyyMMddHHmmss") & Rnd(1500), Script, True)
    End Sub

    Protected Sub btnSearch_ServerClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnSearch.ServerClick
        SearchPatient()
    End Sub

    Protected Sub grdpharmacy_DataBound(sender As Object, e As EventArgs) Handles grdpharmacy.DataBound
        ' Header and pager rows are placed in thead and tfoot sections; TableSection on the header
        ' needs UseAccessibleHeader set first.
        grdpharmacy.UseAccessibleHeader = True

        If Not IsNothing(grdpharmacy.HeaderRow) Then
            grdpharmacy.HeaderRow.TableSection = TableRowSection.TableHeader
        End If
        If Not IsNothing(grdpharmacy.TopPagerRow) Then
            grdpharmacy.TopPagerRow.TableSection = TableRowSection.TableHeader
        End If
        If Not IsNothing(grdpharmacy.BottomPagerRow) Then
            grdpharmacy.BottomPagerRow.TableSection = TableRowSection.TableFooter
        End If
    End Sub
    Protected Sub grdpharmacy_RowDataBound(sender As Object, e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles grdpharmacy.RowDataBound
        Try

            ' Cell 1 holds the priority text. It is hidden on both header and data rows so the
            ' columns stay aligned, and any "High" row is shown in red.
            If e.Row.RowType = DataControlRowType.DataRow Or e.Row.RowType = DataControlRowType.Header Then
                If e.Row.Cells(1).Text = "High" Then
                    e.Row.ForeColor = Drawing.Color.Red
                End If
                e.Row.Cells(1).Visible = False
            End If

        Catch ex As Exception

        End Try
    End Sub
End Class
