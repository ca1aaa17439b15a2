''' <summary>The page in headless Chromium, opened in the RadWindow stand-in stubs/radwindow.html.</summary>
Public Class RadWindowTests

    Private Shared Function OpenPopup(browserHeight As Integer) As ChromeDriver
        Dim options As New ChromeOptions With {.BinaryLocation = "/usr/bin/chromium"}
        options.AddArguments("--headless=new", "--no-sandbox", "--disable-gpu", "--disable-quic", "--no-first-run",
                             "--disable-background-networking", "--disable-component-update", "--disable-sync",
                             "--window-size=1024," & browserHeight)
        Dim driver As New ChromeDriver(ChromeDriverService.CreateDefaultService("/usr/bin", "chromedriver"), options)
        driver.Navigate().GoToUrl(New Uri(BaseUri, "stubs/radwindow.html"))
        ' The stand-in opens the frame at 90% of the browser's height; ResizeWindow sets it in px on document ready.
        Dim deadline = DateTime.Now.AddSeconds(15)
        While driver.ExecuteScript("return document.getElementById('RadWindow1').style.height") = "90%" AndAlso DateTime.Now < deadline
            Thread.Sleep(100)
        End While
        Return driver
    End Function

    ''' <summary>
    ''' Returns the viewport height, the frame height as a number, the inner container's natural
    ''' height and its inline height. The natural height is measured with the inline height cleared
    ''' for a moment and then restored.
    ''' </summary>
    Private Const Measure As String =
        "var frame = document.getElementById('RadWindow1'), inner = frame.contentDocument.getElementById('innerPageContainer');" &
        "var stretched = inner.style.height; inner.style.height = '';" &
        "var natural = inner.offsetHeight; inner.style.height = stretched;" &
        "return [document.documentElement.clientHeight, parseFloat(frame.style.height), natural, inner.style.height];"

    <Fact>
    Public Sub Popup_sizes_itself_to_its_content()
        Using driver = OpenPopup(1600)
            Dim m = CType(driver.ExecuteScript(Measure), IList(Of Object))
            ' The frame is expected to be the content height plus 75, so content of 600 px gives a
            ' 675 px frame.
            Dim required = CDbl(m(2)) + 75

            Assert.True(required <= CDbl(m(0)), "the browser is too short for this case")
            Assert.Equal(required, CDbl(m(1)))
            Assert.Equal("", CStr(m(3)))
        End Using
    End Sub

    <Fact>
    Public Sub Popup_taller_than_the_browser_fits_it_and_scrolls()
        Using driver = OpenPopup(500)
            Dim m = CType(driver.ExecuteScript(Measure), IList(Of Object))
            Dim required = CDbl(m(2)) + 75

            Assert.True(required > CDbl(m(0)), "the browser is too tall for this case")
            ' When the popup is too tall to fit, the frame takes the viewport height less 20, so a
            ' 500 px viewport gives 480. The inner container is set to the full required height.
            Assert.Equal(CDbl(m(0)) - 20, CDbl(m(1)))
            Assert.Equal(required & "px", CStr(m(3)))
        End Using
    End Sub

    <Fact>
    Public Sub Close_closes_the_window_without_a_postback()
        Using driver = OpenPopup(1600)
            ' A reload or postback would replace the frame's window and lose this flag, so finding
            ' it still true afterwards shows that Close caused none.
            driver.ExecuteScript("document.getElementById('RadWindow1').contentWindow.notReloaded = true;")
            driver.SwitchTo().Frame("RadWindow1")
            driver.FindElement(By.Id("Button2")).Click()
            driver.SwitchTo().DefaultContent()
            ' A fixed wait gives the close time to take effect before the checks.
            Thread.Sleep(1000)

            Assert.Equal("none", CStr(driver.ExecuteScript("return document.getElementById('RadWindow1').style.display")))
            Assert.True(CBool(driver.ExecuteScript("return document.getElementById('RadWindow1').contentWindow.notReloaded === true")))
        End Using
    End Sub

End Class
