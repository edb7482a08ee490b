' The page's jobs, through the host and database that host.sh starts, in headless Chromium.
Public Class PageTests
    Implements IDisposable

    ''' <summary>
    ''' Every test starts from this page on the local test host.
    ''' </summary>
    Private Const Url As String = "http://127.0.0.1:8080/Theatre/UserGroupwiseTheatreDashboardSettings.aspx"
    ''' <summary>
    ''' Builds the expected list from the chart defaults in the same "name type dimension order
    ''' active" shape that Rows returns. PostgreSQL writes a boolean as true or false, matching the
    ''' joined checkbox value.
    ''' </summary>
    Private Const Defaults As String = "SELECT string_agg(DBC_DISPLAYNAME || ' ' || CHARTTYPE || ' ' || DIMENSION || ' ' || DISPLAYORDER || ' ' || ACTIVE, ',' ORDER BY DISPLAYORDER) FROM DASHBOARDCHARTS"
    Private ReadOnly driver As ChromeDriver
    Private ReadOnly wait As WebDriverWait

    Public Sub New()
        Dim options As New ChromeOptions() With {.BinaryLocation = "/usr/bin/chromium"}
        ' These flags let Chromium run with no display, GPU or sandbox.
        options.AddArguments("--headless", "--no-sandbox", "--disable-gpu", "--disable-background-networking")
        driver = New ChromeDriver(ChromeDriverService.CreateDefaultService("/usr/bin", "chromedriver"), options)
        wait = New WebDriverWait(driver, TimeSpan.FromSeconds(20))
        ' Until retries while no alert is open yet or while a postback has replaced the element
        ' being polled.
        wait.IgnoreExceptionTypes(GetType(NoAlertPresentException), GetType(StaleElementReferenceException))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Quit ends the browser and its driver process along with every window.
        driver.Quit()
    End Sub

    ''' <summary>
    ''' Opens a fresh connection per call and returns the first column of the first row. COUNT(*)
    ''' comes back as a Long, hence the 5L and 0L in the asserts.
    ''' </summary>
    Private Shared Function Sql(ByVal text As String, ByVal ParamArray values() As Object) As Object
        Using connection As New NpgsqlConnection("Host=127.0.0.1;Database=theatre;Username=theatre;Password=theatre"), command As New NpgsqlCommand(text, connection)
            For i As Integer = 0 To values.Length - 1
                command.Parameters.AddWithValue("p" & i, values(i))
            Next
            connection.Open()
            Return command.ExecuteScalar()
        End Using
    End Function

    Private Sub Pick(ByVal group As String)
        ' The list is hidden only for the placeholder. Waiting for the expected display value
        ' therefore waits until the postback has returned and the repeater has been rebound.
        Dim shown As String = If(group = "--Select--", "none", "block")
        Call New SelectElement(driver.FindElement(By.Id("cmbUsers"))).SelectByText(group)
        wait.Until(Function(d) d.FindElement(By.Id("divDash")).GetCssValue("display") = shown)
    End Sub

    ' Each listed row as "name type dimension order active".
    Private Function Rows() As String
        ' name$= matches the repeater's prefixed control names by their suffix. The active flag
        ' comes from the live checked property, not the attribute.
        Return driver.ExecuteScript("return Array.from(document.querySelectorAll('#divDash .LGBorder')).map(r => [r.querySelector('.spnDisplayName').textContent, " &
            "r.querySelector('[name$=cmbType]').value, r.querySelector('[name$=cmbDimension]').value, r.querySelector('[name$=txtOrder]').value, r.querySelector('.chkclass').checked].join(' ')).join(',')")
    End Function

    Private Function AcceptAlert() As String
        ' Assigning to the function name sets its result before the alert is accepted.
        Dim alert As IAlert = wait.Until(Function(d) d.SwitchTo().Alert())
        AcceptAlert = alert.Text
        alert.Accept()
    End Function

    <Fact>
    Public Sub OpenListsGroupsAndHidesTheList()
        ' A plain HTTP GET with no browser, so it sees only the first render, before any postback.
        Dim html As String = New Net.WebClient().DownloadString(Url)
        ' The options must be the placeholder followed by every group name in name order, as
        ' Page_Load builds them.
        Dim options = Regex.Matches(html, "<option value=""[^""]*"">([^<]*)</option>").Cast(Of Match)().Select(Function(m) m.Groups(1).Value)
        Assert.Equal("--Select--," & Sql("SELECT string_agg(UG_NAME, ',' ORDER BY UG_NAME) FROM USERGROUPS"), String.Join(",", options))
        For Each id As String In {"tblHeaderdiv", "divDash", "btnReset"}
            ' display:none must sit in each element's opening tag on the first load.
            Assert.Matches("id=""" & id & """[^>]*display:none", html)
        Next
        For Each id As String In {"cmbUsers", "btnSave", "btnClose"}
            Assert.Contains("id=""" & id & """", html)
        Next
    End Sub

    <Fact>
    Public Sub PickingAGroupListsTheDefaults()
        ' Clearing the group's saved rows makes the chart defaults the expected list.
        Sql("DELETE FROM USERGROUPDASHBOARD WHERE UG_CODE = 'SUR'")
        driver.Navigate().GoToUrl(Url)
        Pick("Surgeon")
        Assert.Equal(Sql(Defaults), Rows())
        Assert.True(driver.FindElement(By.Id("tblHeaderdiv")).Displayed AndAlso driver.FindElement(By.Id("btnReset")).Displayed)
    End Sub

    <Fact>
    Public Sub CheckAllTicksThenClearsEveryRow()
        driver.Navigate().GoToUrl(Url)
        Pick("Administrator")
        ' The same element references are reused after both clicks, so ticking chkAll must not
        ' rebuild the rows.
        Dim boxes = driver.FindElements(By.ClassName("chkclass"))
        driver.FindElement(By.Id("chkAll")).Click()
        Assert.True(boxes.Count > 1 AndAlso boxes.All(Function(b) b.Selected))
        driver.FindElement(By.Id("chkAll")).Click()
        Assert.True(boxes.All(Function(b) Not b.Selected))
    End Sub

    <Fact>
    Public Sub SaveStoresTheRowsAndAFreshLoadShowsThem()
        Sql("DELETE FROM USERGROUPDASHBOARD WHERE UG_CODE = 'ANA'")
        driver.Navigate().GoToUrl(Url)
        Pick("Anaesthetist")
        ' Only the first row is changed, but Save stores every listed row, hence five stored rows.
        Call New SelectElement(driver.FindElement(By.CssSelector("[name$=cmbType]"))).SelectByValue("PI")
        Call New SelectElement(driver.FindElement(By.CssSelector("[name$=cmbDimension]"))).SelectByValue("3D")
        driver.FindElement(By.CssSelector("[name$=txtOrder]")).Clear()
        driver.FindElement(By.CssSelector("[name$=txtOrder]")).SendKeys("9")
        driver.FindElement(By.CssSelector(".chkclass")).Click()
        driver.FindElement(By.Id("btnSave")).Click()
        Assert.Equal("Saved successfully.", AcceptAlert())
        Assert.Equal(5L, Sql("SELECT COUNT(*) FROM USERGROUPDASHBOARD WHERE UG_CODE = 'ANA'"))
        driver.Navigate().GoToUrl(Url)
        Pick("Anaesthetist")
        ' The edited row now sorts last by its order of 9, and clicking its box turned it off,
        ' hence false.
        Assert.EndsWith(",Surgeries by Theatre PI 3D 9 false", Rows())
    End Sub

    <Fact>
    Public Sub SaveWithNoGroupPickedStoresNothing()
        Dim stored As Object = Sql("SELECT COUNT(*) FROM USERGROUPDASHBOARD")
        driver.Navigate().GoToUrl(Url)
        Pick("Surgeon")
        Pick("--Select--")
        Assert.False(driver.FindElement(By.Id("btnReset")).Displayed)
        ' Alt+S reaches btnSave from the keyboard while the list is hidden.
        driver.FindElement(By.TagName("body")).SendKeys(Keys.Alt & "s")
        Assert.Equal("Select a user group.", AcceptAlert())
        Assert.Equal(stored, Sql("SELECT COUNT(*) FROM USERGROUPDASHBOARD"))
    End Sub

    <Fact>
    Public Sub ResetToDefaultDropsTheGroupsOwnSettings()
        ' The VALUES list relies on the table's column order: chart 2, type CO, 2D, order 7,
        ' inactive.
        Sql("INSERT INTO USERGROUPDASHBOARD VALUES ('NUR', 2, 'CO', '2D', 7, FALSE) ON CONFLICT (UG_CODE, DB_CODE) DO UPDATE SET DISPLAYORDER = 7")
        driver.Navigate().GoToUrl(Url)
        Pick("Theatre Nurse")
        Assert.Contains("Theatre Utilisation CO 2D 7 false", Rows())
        driver.FindElement(By.Id("btnReset")).Click()
        Assert.Equal("Default settings restored.", AcceptAlert())
        ' With the group's rows deleted, the list matches the defaults again.
        Assert.Equal(Sql(Defaults), Rows())
        Assert.Equal(0L, Sql("SELECT COUNT(*) FROM USERGROUPDASHBOARD WHERE UG_CODE = 'NUR'"))
    End Sub

    <Fact>
    Public Sub CloseClosesTheWindowThatOpenedIt()
        driver.Navigate().GoToUrl(Url)
        ' Opens the page in a second window named settings. btnClose must close it, leaving one
        ' handle.
        driver.ExecuteScript("window.open(arguments[0], 'settings')", Url)
        Dim opener As String = driver.CurrentWindowHandle
        driver.SwitchTo().Window("settings")
        wait.Until(Function(d) d.FindElement(By.Id("btnClose"))).Click()
        wait.Until(Function(d) d.WindowHandles.Count = 1)
        driver.SwitchTo().Window(opener)
    End Sub
End Class
