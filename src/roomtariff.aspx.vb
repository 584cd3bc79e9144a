Imports System.Data
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports System.Data.OleDb
Imports Cylaza.Mediware.CAS.Domain
Imports Cylaza.Mediware.CAS.Core
Imports System.IO
Imports System.Web.Mail

Partial Public Class FrontDesk_RoomTariff
    Inherits System.Web.UI.Page
    ''' <summary>
    ''' Lets a user pick a room category and view its room rates, loaded through SettingsBLL, in a
    ''' pageable grid, or download them as an Excel-typed file. Page_Load fills the category
    ''' dropdown once and stores the hospital decimal count. Search, paging and export all go
    ''' through RoomTariffSearch, which reads the dropdown and the hidHeight field and binds the
    ''' grid. Client-side visibility is set by jQuery snippets sent through _grenscript.RunScript.
    ''' </summary>
    Private _grenscript As New GenFunction
#Region "Events"
    Protected Sub btnRoomSearch_ServerClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRoomSearch.Click
        ' A new filter may return fewer pages than the current index, so paging restarts at the
        ' first page.
        grdRoomSearch.PageIndex = 0
        RoomTariffSearch()

    End Sub

    Protected Sub btnExit_ServerClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.ServerClick
        _grenscript.RunScript(Me, "$('#SearchListDiv').hide();", True)
        grdRoomSearch.DataSource = Nothing
        grdRoomSearch.DataBind()
        ' Index 0 is the "--Select--" item inserted in Page_Load, so the next search runs with no
        ' category filter.
        cmbRoomCatType.SelectedIndex = 0
    End Sub
#End Region

#Region "Methods"
    Private Sub ShowMessage(ByVal sMessage As String, Optional ByVal bAutoHide As Boolean = True)
        Dim strMessage As String = ""

        ' An empty message clears and hides the box; otherwise the text is placed inside a
        ' single-quoted jQuery html() call, and with bAutoHide it fades out after 6000 ms.
        If sMessage = "" Then
            strMessage = "$('#divMessage').html('').hide();"
        Else
            strMessage = "$('#divMessage').html('" & sMessage & "');$('#divMessage').show();"
            If bAutoHide = True Then
                strMessage += "$('#divMessage').delay(6000).fadeOut('slow');"
            End If
        End If


        ' RegisterClientScriptBlock registers a key only once, so a timestamp plus a random number
        ' gives each call its own key.
        ScriptManager.RegisterClientScriptBlock(Me, Me.GetType, DateTime.Now.ToString("yyyyMMddHHmmss") & Rnd(500), strMessage, True)

    End Sub
    Private Sub RoomTariffSearch()
        Dim sFilterSearch As String = ""
        '****************************search conditions starts*********************************
        Dim dtRoomTariff As DataTable = New DataTable()
        Dim bllSetting As SettingsBLL = New SettingsBLL()
        Dim intPageSize As Integer
        Try
            ' Category is the only filter here; single quotes are doubled before the value is
            ' embedded in the SQL fragment, e.g. O'Neil becomes O''Neil.
            If cmbRoomCatType.Value.Trim.Length > 0 Then
                sFilterSearch += " AND   ROOMTYPE.RC_CODE = '" & cmbRoomCatType.Value.Trim.Replace("'", "''") & "' "
            End If
            sFilterSearch = sFilterSearch.Trim
            ' Strips a trailing conjunction: "X AND" trimmed ends in " AND", so four characters
            ' are cut and "X" remains.
            If Right(sFilterSearch.ToUpper, 4) = " AND" Then
                sFilterSearch = sFilterSearch.Substring(0, sFilterSearch.Length - 4)
            ElseIf Right(sFilterSearch.ToUpper, 3) = " OR" Then
                sFilterSearch = sFilterSearch.Substring(0, sFilterSearch.Length - 3)
            End If

            ' The filter is an empty string when no category is chosen.
            dtRoomTariff = bllSetting.GetRoomRate(sFilterSearch)
            ' A Nothing result and an empty table are handled the same way: the grid is emptied,
            ' the list hidden and a warning shown.
            If IsNothing(dtRoomTariff) Then
                grdRoomSearch.DataSource = Nothing
                grdRoomSearch.DataBind()
                _grenscript.RunScript(Me, "$('#PatientSearch').show();$('#divdemmy').hide();", True)
                _grenscript.RunScript(Me, "$('#SearchListDiv').hide();", True)
                _grenscript.RunScript(Me, "ShowError('Warning','No rooms found in given criteria');", False)
            Else
                If dtRoomTariff.Rows.Count = 0 Then
                    grdRoomSearch.DataSource = Nothing
                    grdRoomSearch.DataBind()
                    _grenscript.RunScript(Me, "$('#PatientSearch').show();$('#divdemmy').hide();", True)
                    _grenscript.RunScript(Me, "$('#SearchListDiv').hide();", True)
                    _grenscript.RunScript(Me, "ShowError('Warning','No rooms found in given criteria');", False)
                Else
                    ' Val returns 0 for non-numeric text, so the page size changes only when
                    ' hidHeight holds a number above 1; otherwise the grid keeps its current
                    ' PageSize.
                    intPageSize = CInt(Val(hidHeight.Value))
                    If Val(hidHeight.Value) > 1 Then
                        grdRoomSearch.PageSize = intPageSize
                    End If
                    ' Export checks this DataSource afterwards to tell whether any rows were
                    ' found.
                    grdRoomSearch.DataSource = dtRoomTariff
                    grdRoomSearch.DataBind()
                    _grenscript.RunScript(Me, "$('#PatientSearch').show();$('#divdemmy').show();$('#SearchListDiv').show();", True)
                End If
            End If


        Catch ex As Exception
            dtRoomTariff.Dispose()
            _grenscript.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            _grenscript.RunScript(Me, "ShowError('Warning','Failed to search rooms');", False)

        End Try
    End Sub
#End Region

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim dtRoomCat As DataTable
        ' On postbacks the dropdown items and selection come back from view state, so they are
        ' loaded only on the first request.
        If Not IsPostBack Then
            cmbRoomCatType.Focus()
            Dim bllSetting As SettingsBLL = New SettingsBLL
            Dim hospitalBll As Cylaza.Mediware.CAS.Domain.HospitalBLL = New HospitalBLL
            Dim cri As New Cylaza.Mediware.CAS.Core.Criteria
            Dim hdto As HospitalDto = hospitalBll.Retrieve(cri)(0)
            hiddecimalcount.Value = CStr(hdto.HospitalDecimal)
            Dim item1 As New ListItem("--Select--", "")
            dtRoomCat = bllSetting.GetRoomCategory()
            cmbRoomCatType.DataSource = dtRoomCat
            cmbRoomCatType.DataTextField = "RCC_DESC"
            cmbRoomCatType.DataValueField = "RC_CODE"
            cmbRoomCatType.DataBind()
            ' The placeholder's empty value makes RoomTariffSearch skip the category filter.
            cmbRoomCatType.Items.Insert(0, item1)

        End If
    End Sub

    Protected Sub grdRoomSearch_PageIndexChanging(sender As Object, e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles grdRoomSearch.PageIndexChanging
        ' The grid needs its data source again on postback, so the search is rerun after the new
        ' index is set.
        grdRoomSearch.PageIndex = e.NewPageIndex
        RoomTariffSearch()
    End Sub

    Protected Sub btnExportExcel_ServerClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExportExcel.ServerClick
        Try

            ' Buffered page output is cleared so the download holds only the grid markup; the
            ' attachment header makes the browser save it as a file.
            Response.Clear()
            Response.Buffer = True
            Response.AddHeader("content-disposition", "attachment;filename=RoomTriffSearchResult.xls")
            Response.Charset = ""

            Response.ContentType = "application/vnd.ms-excel"

            Dim stringWrite As New StringWriter()
            Dim htmlWrite As New HtmlTextWriter(stringWrite)
            ' With paging off, every row is rendered into a single table.
            grdRoomSearch.AllowPaging = False
            RoomTariffSearch()
            ' An empty search leaves DataSource Nothing, so headers are cleared, paging is
            ' restored and no file is sent.
            If grdRoomSearch.DataSource Is Nothing Then
                Response.ClearHeaders()
                grdRoomSearch.AllowPaging = True
                Exit Sub
            End If
            grdRoomSearch.RenderControl(htmlWrite)
            Response.Output.Write(stringWrite.ToString())
            Response.Flush()
        Catch ex As Exception

            Response.ClearHeaders()
            grdRoomSearch.AllowPaging = True
            _grenscript.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            _grenscript.RunScript(Me, "ShowError('Warning','Failed to export rooms');", False)
            Exit Sub
        End Try
        ' Ends the request after a successful export so the page's own markup is not appended to
        ' the file.
        Response.End()
    End Sub

    ''' <summary>
    ''' An empty override skips the check that a control renders inside a server form, which the
    ''' export's RenderControl call needs.
    ''' </summary>
    Public Overrides Sub VerifyRenderingInServerForm(ByVal control As Control)
    End Sub

    Protected Sub btnClear_ServerClick(sender As Object, e As System.EventArgs) Handles btnClear.ServerClick
        ' Besides what Exit does, Clear also hides divdemmy, refocuses the dropdown and fades out
        ' DivPatInfo.
        _grenscript.RunScript(Me, "$('#SearchListDiv').hide();$('#divdemmy').hide();", True)
        grdRoomSearch.DataSource = Nothing
        grdRoomSearch.DataBind()
        cmbRoomCatType.SelectedIndex = 0

        cmbRoomCatType.Focus()
        _grenscript.RunScript(Me, " $('#DivPatInfo').fadeOut(1000);", False)

    End Sub
End Class
