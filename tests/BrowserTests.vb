Imports OpenQA.Selenium
Imports OpenQA.Selenium.Chrome

' Back and the opening of the column chooser are the head's client script: headless Chromium runs them.
Public Class BrowserTests
    <Fact>
    Public Sub Back_shows_the_search_panel_again()
        ' The driver and the Chromium binary are taken from fixed paths under /usr/bin.
        Dim service As ChromeDriverService = ChromeDriverService.CreateDefaultService("/usr/bin", "chromedriver")
        Dim options As New ChromeOptions With {.BinaryLocation = "/usr/bin/chromium"}
        ' The browser runs headless and without sandbox, with background networking, component
        ' updates and sync turned off.
        options.AddArguments("--headless", "--no-sandbox", "--disable-gpu", "--disable-quic", "--no-first-run",
                             "--disable-background-networking", "--disable-component-update", "--disable-sync")
        Using driver As New ChromeDriver(service, options)
            ' If the element has been replaced in the page after a lookup, shown reports it as not
            ' displayed instead of failing, and the next poll looks it up again.
            Dim shown = Function(id As String)
                            Try
                                Return driver.FindElement(By.Id(id)).Displayed
                            Catch ex As StaleElementReferenceException
                                Return False
                            End Try
                        End Function
            ' waitFor polls every 100 ms for up to 15 seconds until the element's visibility
            ' matches, then asserts once more so that a timeout fails with the id in the message.
            Dim waitFor = Sub(id As String, visible As Boolean)
                              Dim deadline As Date = Date.Now.AddSeconds(15)
                              While Not Equals(shown(id), visible) AndAlso Date.Now < deadline : Threading.Thread.Sleep(100) : End While
                              Assert.True(Equals(shown(id), visible), id & " should be shown: " & visible.ToString())
                          End Sub
            driver.Navigate().GoToUrl(PageClient.Address)
            driver.FindElement(By.Id("txtPtName")).SendKeys("john")
            ' Searching must hide the search panel and show the result list.
            driver.FindElement(By.Id("btnAppoinmentSearch")).Click()
            waitFor("PatientSearch", False)
            waitFor("SearchListDiv", True)
            driver.FindElement(By.Id("btnViewColumn")).Click()
            waitFor("ColumnDiv", True)
            ' imgViewSearch acts as Back. It must bring the search panel back and hide both the
            ' result list and the column chooser opened just before.
            driver.FindElement(By.Id("imgViewSearch")).Click()
            waitFor("PatientSearch", True)
            waitFor("SearchListDiv", False)
            waitFor("ColumnDiv", False)
            ' Clear must still be usable after going back.
            Assert.True(driver.FindElement(By.Id("btnClear")).Enabled)
        End Using
    End Sub
End Class
