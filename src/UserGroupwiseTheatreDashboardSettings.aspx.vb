Public Class Theatre_UserGroupwiseTheatreDashboardSettings
    Inherits System.Web.UI.Page

    Protected WithEvents scripmanager1 As ScriptManager
    Protected WithEvents cmbUsers As DropDownList
    Protected WithEvents chkAll As HtmlInputCheckBox
    Protected WithEvents tblHeaderdiv As HtmlGenericControl
    Protected WithEvents RptDasboard As Repeater
    Protected WithEvents divDash As HtmlGenericControl
    Protected WithEvents btnReset As HtmlInputButton
    Protected WithEvents btnSave As HtmlInputButton
    Protected WithEvents btnClose As HtmlInputButton
    Protected WithEvents UpdParameter As UpdatePanel
    Protected WithEvents form1 As HtmlForm

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        If Not IsPostBack Then
            cmbUsers.DataSource = Query("SELECT UG_CODE, UG_NAME FROM USERGROUPS ORDER BY UG_NAME")
            cmbUsers.DataTextField = "UG_NAME"
            cmbUsers.DataValueField = "UG_CODE"
            cmbUsers.DataBind()
            ' The placeholder is inserted after DataBind, which would otherwise replace it. It
            ' sits at index 0 with value "0", so SelectedIndex > 0 is how BindDashboard and
            ' btnSave tell a real group from none.
            cmbUsers.Items.Insert(0, New ListItem("--Select--", "0"))
        End If
    End Sub

    Protected Sub cmbUsers_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbUsers.SelectedIndexChanged
        ' Rebinding on every change also hides the list again when the placeholder is chosen.
        BindDashboard()
    End Sub

    ' The group's own settings of each chart, else the chart's defaults.
    Private Sub BindDashboard()
        Dim picked As Boolean = cmbUsers.SelectedIndex > 0
        ' With no group picked the repeater is not rebound: its previous rows stay but are hidden
        ' below.
        If picked Then
            ' The LEFT JOIN keeps every chart even without a saved row, and COALESCE takes each
            ' saved column over the chart's own. Example: a chart with default order 3 lists with
            ' 9 if the group saved 9, else with 3. DB_CODE breaks ties between equal orders.
            RptDasboard.DataSource = Query("SELECT C.DB_CODE, C.DBC_UNIQUEID, C.DBC_DISPLAYNAME, C.DBC_DASHBOARDNOTE, " &
                "COALESCE(S.CHARTTYPE, C.CHARTTYPE) AS CHARTTYPE, COALESCE(S.DIMENSION, C.DIMENSION) AS DIMENSION, " &
                "COALESCE(S.DISPLAYORDER, C.DISPLAYORDER) AS DISPLAYORDER, COALESCE(S.ACTIVE, C.ACTIVE) AS ACTIVE " &
                "FROM DASHBOARDCHARTS C LEFT JOIN USERGROUPDASHBOARD S ON S.DB_CODE = C.DB_CODE AND S.UG_CODE = @p0 " &
                "ORDER BY DISPLAYORDER, C.DB_CODE", cmbUsers.SelectedValue)
            RptDasboard.DataBind()
        End If
        For Each control As HtmlControl In New HtmlControl() {tblHeaderdiv, divDash, btnReset}
            ' Mono's Style keeps what the template parsed, not what view state restored: parse it again first.
            control.Attributes("style") = control.Attributes("style")
            ' An empty display value falls back to the stylesheet, showing the header, list and
            ' reset button. "none" hides them.
            control.Style("display") = If(picked, "", "none")
        Next
    End Sub

    ' Mono's HtmlSelect drops its listed items when it is bound with no data source: bind them as their own.
    Protected Sub RptDasboard_ItemCreated(ByVal sender As Object, ByVal e As RepeaterItemEventArgs) Handles RptDasboard.ItemCreated
        For Each id As String In {"cmbType", "cmbDimension"}
            Dim list As HtmlSelect = e.Item.FindControl(id)
            If list IsNot Nothing Then
                ' The items are copied into a new list because binding clears Items before reading
                ' its source. Each ListItem's Text and Value then become the rebuilt option's text
                ' and value.
                list.DataSource = New ArrayList(list.Items)
                list.DataTextField = "Text"
                list.DataValueField = "Value"
            End If
        Next
    End Sub

    Protected Sub RptDasboard_ItemDataBound(ByVal sender As Object, ByVal e As RepeaterItemEventArgs) Handles RptDasboard.ItemDataBound
        If e.Item.DataItem Is Nothing Then Return
        ' ItemDataBound runs after the item's children are bound, so the options already exist
        ' when Value is chosen. Header and footer items have no DataItem, which is why they return
        ' early.
        CType(e.Item.FindControl("cmbType"), HtmlSelect).Value = e.Item.DataItem("CHARTTYPE")
        CType(e.Item.FindControl("cmbDimension"), HtmlSelect).Value = e.Item.DataItem("DIMENSION")
        CType(e.Item.FindControl("chkActive"), HtmlInputCheckBox).Checked = e.Item.DataItem("ACTIVE")
    End Sub

    Protected Sub btnSave_ServerClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.ServerClick
        ' Index 0 is the placeholder and -1 means nothing selected.
        If cmbUsers.SelectedIndex <= 0 Then
            Alert("Select a user group.")
            Return
        End If
        ' Every listed row is stored, not only changed ones. Because of ON CONFLICT on (UG_CODE,
        ' DB_CODE), saving again updates those rows instead of adding more.
        For Each item As RepeaterItem In RptDasboard.Items
            ' The hidden field gives the chart's DB_CODE. Val reads the leading number of the
            ' order box, so "9" gives 9 and an empty box gives 0.
            Query("INSERT INTO USERGROUPDASHBOARD (UG_CODE, DB_CODE, CHARTTYPE, DIMENSION, DISPLAYORDER, ACTIVE) " &
                "VALUES (@p0, @p1, @p2, @p3, @p4, @p5) ON CONFLICT (UG_CODE, DB_CODE) DO UPDATE SET CHARTTYPE = EXCLUDED.CHARTTYPE, " &
                "DIMENSION = EXCLUDED.DIMENSION, DISPLAYORDER = EXCLUDED.DISPLAYORDER, ACTIVE = EXCLUDED.ACTIVE",
                cmbUsers.SelectedValue, CInt(CType(item.FindControl("hiddbslno"), HtmlInputHidden).Value),
                CType(item.FindControl("cmbType"), HtmlSelect).Value, CType(item.FindControl("cmbDimension"), HtmlSelect).Value,
                CInt(Val(CType(item.FindControl("txtOrder"), HtmlInputText).Value)), CType(item.FindControl("chkActive"), HtmlInputCheckBox).Checked)
        Next
        ' Reloading from the database shows the stored values resorted by their new order.
        BindDashboard()
        Alert("Saved successfully.")
    End Sub

    Protected Sub btnReset_ServerClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnReset.ServerClick
        ' Once all of the group's rows are gone, the LEFT JOIN in BindDashboard falls back to each
        ' chart's defaults.
        Query("DELETE FROM USERGROUPDASHBOARD WHERE UG_CODE = @p0", cmbUsers.SelectedValue)
        BindDashboard()
        Alert("Default settings restored.")
    End Sub

    Private Sub Alert(ByVal message As String)
        ' The fixed key registers at most one alert per response. Registering through
        ' ScriptManager lets it run after partial UpdatePanel postbacks too.
        ScriptManager.RegisterStartupScript(Me, Me.GetType(), "alert", "alert('" & message & "');", True)
    End Sub

    ' Runs sql with values as @p0, @p1, ... and returns what it selects.
    Private Shared Function Query(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
        Dim table As New DataTable()
        ' The connection is closed on entry, so Fill opens it itself and closes it again
        ' afterwards.
        Using command As New NpgsqlCommand(sql, New NpgsqlConnection(ConfigurationManager.ConnectionStrings("Theatre").ConnectionString))
            For i As Integer = 0 To values.Length - 1
                command.Parameters.AddWithValue("p" & i, values(i))
            Next
            ' INSERT and DELETE return no result set, so their table stays empty and callers
            ' ignore it.
            Call New NpgsqlDataAdapter(command).Fill(table)
        End Using
        Return table
    End Function
End Class
