' Stand-in for the ArtOfTest web-testing framework that the test is written for, which can't be had here: only the
' members that src/, the runner example and the tests call. Its browser is Debian's Chromium, driven through Selenium.

Namespace ArtOfTest.Common.UnitTesting

    Public Class AssertException
        Inherits Exception

        Public Sub New(message As String)
            MyBase.New(message)
        End Sub
    End Class

    Public Class Assert
        Public Shared Sub IsFalse(condition As Boolean)
            If condition Then Throw New AssertException("Assert.IsFalse failed: the condition is true.")
        End Sub
    End Class

End Namespace

Namespace ArtOfTest.WebAii.Design

    Public MustInherit Class BaseWebAiiTest
    End Class

    <AttributeUsage(AttributeTargets.Method)>
    Public Class CodedStepAttribute
        Inherits Attribute

        Public ReadOnly Property Description As String

        Public Sub New(description As String)
            Me.Description = description
        End Sub
    End Class

End Namespace

Namespace ArtOfTest.WebAii.Core

    ' Creating one starts the browser; disposing it quits the browser.
    Public Class Manager
        Implements IDisposable

        Public Shared Property Current As Manager

        Private ReadOnly _driver As ChromeDriver
        Private ReadOnly _browsers As New List(Of Browser)

        Public Sub New()
            Dim options As New ChromeOptions With {.BinaryLocation = "/usr/bin/chromium"}
            options.AddArguments("--headless", "--no-sandbox", "--disable-gpu", "--disable-quic", "--no-first-run",
                                 "--disable-background-networking", "--disable-component-update", "--disable-sync",
                                 "--host-resolver-rules=MAP * ~NOTFOUND")
            Dim service = ChromeDriverService.CreateDefaultService("/usr/bin", "chromedriver")
            service.SuppressInitialDiagnosticInformation = True
            _driver = New ChromeDriver(service, options)
            Current = Me
        End Sub

        ' The newest open window of the browser: a pop-up is active once it opens.
        Public ReadOnly Property ActiveBrowser As Browser
            Get
                Dim windows = _driver.WindowHandles
                _browsers.RemoveAll(Function(b) Not windows.Contains(b.Handle))
                For Each handle In windows
                    If Not _browsers.Exists(Function(b) b.Handle = handle) Then _browsers.Add(New Browser(_driver, handle))
                Next
                Return _browsers.Last()
            End Get
        End Property

        Public Sub Dispose() Implements IDisposable.Dispose
            _driver.Quit()
        End Sub
    End Class

    ' One window of the browser.
    Public Class Browser
        Private ReadOnly _driver As IWebDriver
        Friend ReadOnly Handle As String

        Friend Sub New(driver As IWebDriver, handle As String)
            _driver = driver
            Me.Handle = handle
        End Sub

        Public ReadOnly Property Find As Find
            Get
                Return New Find(Me)
            End Get
        End Property

        Public Sub NavigateTo(url As String)
            Window().Navigate().GoToUrl(url)
        End Sub

        ' The driver, switched to this window.
        Friend Function Window() As IWebDriver
            Return _driver.SwitchTo().Window(Handle)
        End Function
    End Class

    ' Finds elements in one window by find expressions: lists of name=value clauses.
    Public Class Find
        Private ReadOnly _browser As Browser

        Friend Sub New(browser As Browser)
            _browser = browser
        End Sub

        ' The element that the clauses name, or Nothing. A lone "|" splits them into parts: the first is searched in
        ' the whole page, each next one inside the element that the part before found.
        Friend Function Element(clauses As String()) As IWebElement
            Dim root As ISearchContext = _browser.Window()
            Dim part As New List(Of String)
            For Each clause In clauses.Append("|")
                If clause <> "|" Then
                    part.Add(clause)
                    Continue For
                End If
                root = Search(root, part)
                If root Is Nothing Then Return Nothing
                part.Clear()
            Next
            Return root
        End Function

        ' The first element in page order, inside root, that meets every clause of the part.
        Private Shared Function Search(root As ISearchContext, part As List(Of String)) As IWebElement
            Dim found As IEnumerable(Of IWebElement) = root.FindElements(By.XPath(".//*"))
            For Each clause In part
                Dim name = clause.Split("="c)(0)
                Dim value = clause.Substring(name.Length + 1)
                Select Case name.ToLowerInvariant()
                    Case "tagname"
                        found = found.Where(Function(e) e.TagName.Equals(value, StringComparison.OrdinalIgnoreCase))
                    Case "textcontent"
                        found = found.Where(Function(e) e.GetDomProperty("textContent").Trim() = value)
                    Case "tagindex"
                        Dim tag = value.Split(":"c)
                        found = root.FindElements(By.TagName(tag(0))).Skip(CInt(tag(1))).Take(1).Intersect(found)
                    Case Else
                        found = found.Where(Function(e) e.GetDomAttribute(name) = value)
                End Select
            Next
            Return found.FirstOrDefault()
        End Function
    End Class

End Namespace

Namespace ArtOfTest.WebAii.ObjectModel

    Public Class HtmlElementContainer
        Private ReadOnly _find As Find

        Public Sub New(find As Find)
            _find = find
        End Sub

        Public Function [Get](Of T As {HtmlControl, New})(ParamArray clauses As String()) As T
            Return New T With {.Find = _find, .Clauses = clauses}
        End Function
    End Class

End Namespace

Namespace ArtOfTest.WebAii.Controls.HtmlControls

    ' Looks its element up each time it is used, in the window it was made for.
    Public Class HtmlControl
        Friend Find As Find
        Friend Clauses As String()

        Friend Function Element() As IWebElement
            Return Find.Element(Clauses)
        End Function

        Friend Function Expression() As String
            Return String.Join(", ", Clauses)
        End Function

        Protected Function Existing() As IWebElement
            Dim found = Element()
            If found Is Nothing Then Throw New InvalidOperationException("No element is found for " & Expression())
            Return found
        End Function

        Public ReadOnly Property Wait As HtmlWait
            Get
                Return New HtmlWait(Me)
            End Get
        End Property

        ' Clicks as a user does; a page that the click leaves (a form is submitted a moment later) is not searched after.
        Public Sub Click()
            Dim page = Find.Element({"tagname=html"})
            Existing().Click()
            Dim clock = Stopwatch.StartNew()
            Try
                Do While clock.ElapsedMilliseconds < 500
                    page.GetDomProperty("nodeName")
                    Thread.Sleep(20)
                Loop
            Catch ex As WebDriverException
                ' The click left the page: the next look-up waits until the new one has loaded.
            End Try
        End Sub

        ' Displayed as a user sees it.
        Public Function IsVisible() As Boolean
            Return Existing().Displayed
        End Function
    End Class

    Public Class HtmlWait
        Private ReadOnly _control As HtmlControl

        Friend Sub New(control As HtmlControl)
            _control = control
        End Sub

        Public Sub ForExists(timeout As Integer)
            Dim clock = Stopwatch.StartNew()
            Do While _control.Element() Is Nothing
                If clock.ElapsedMilliseconds >= timeout Then
                    Throw New TimeoutException($"No element is found for {_control.Expression()} within {timeout} ms")
                End If
                Thread.Sleep(100)
            Loop
        End Sub
    End Class

    Public Class HtmlInputText
        Inherits HtmlControl

        ' Setting it clears the field and types the text as a user types it, so the page's input events fire.
        Public Property Text As String
            Get
                Return Existing().GetDomProperty("value")
            End Get
            Set(value As String)
                Dim field = Existing()
                field.Clear()
                field.SendKeys(value)
            End Set
        End Property
    End Class

    Public Class HtmlSpan : Inherits HtmlControl : End Class
    Public Class HtmlAnchor : Inherits HtmlControl : End Class
    Public Class HtmlImage : Inherits HtmlControl : End Class
    Public Class HtmlSelect : Inherits HtmlControl : End Class
    Public Class HtmlInputSubmit : Inherits HtmlControl : End Class
    Public Class HtmlInputImage : Inherits HtmlControl : End Class
    Public Class HtmlTableCell : Inherits HtmlControl : End Class

End Namespace
