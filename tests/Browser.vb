Imports OpenQA.Selenium
Imports OpenQA.Selenium.Chrome

' One headless Chromium for the tests of a class.
Public Class Browser
    Implements IDisposable

    ''' <summary>
    ''' As an xUnit class fixture, one instance serves every test of the class, so tests clear
    ''' cookies themselves.
    ''' </summary>
    Public ReadOnly Driver As ChromeDriver

    Public Sub New()
        Dim options As New ChromeOptions With {.BinaryLocation = "/usr/bin/chromium"}
        options.AddArguments("--headless", "--no-sandbox", "--disable-gpu", "--disable-background-networking",
                             "--disable-component-update", "--disable-sync", "--no-first-run", "--window-size=1280,800")
        ' Browser console capture lets a test check for severe script errors afterwards.
        options.SetLoggingPreference(LogType.Browser, LogLevel.All)
        Driver = New ChromeDriver(ChromeDriverService.CreateDefaultService("/usr/bin", "chromedriver"), options)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Quit ends both Chromium and chromedriver when xUnit disposes the fixture after the
        ' class's tests.
        Driver.Quit()
    End Sub
End Class
