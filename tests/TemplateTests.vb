' The template's steps and page objects, played through the test class as the runner builds it, on the stand-in site.
Public Class BrowserFixture
    Implements IDisposable

    ''' <summary>
    ''' Creating the Manager starts the browser and sets Manager.Current, which Open and the test
    ''' class's page objects rely on; xUnit makes one fixture for the whole class, so all tests
    ''' share one browser.
    ''' </summary>
    Private ReadOnly _manager As New Manager()

    Public Sub Dispose() Implements IDisposable.Dispose
        _manager.Dispose()
    End Sub
End Class

Public Class TemplateTests
    Implements IClassFixture(Of BrowserFixture)

    Private ReadOnly _test As New Non_Modal_Pop_up_Template()

    Private Shared Sub Open(page As String)
        ' Navigates whichever window is newest, so after a test that opened a pop-up, the next
        ' page loads in that pop-up.
        Manager.Current.ActiveBrowser.NavigateTo(New Uri(Path.Combine(AppContext.BaseDirectory, "site", page)).AbsoluteUri)
    End Sub

    <Fact>
    Public Sub TradeInValueOpensThePopupAsTheActiveBrowser()
        Open("ford.html")
        Dim opener = Manager.Current.ActiveBrowser
        _test.Test_1_CodedStep()
        ' ActiveBrowser returns the same Browser object while the window set is unchanged, so the
        ' reference comparison turns true only once a new window handle appears.
        Assert.True(SpinWait.SpinUntil(Function() Manager.Current.ActiveBrowser IsNot opener, 10000))
        _test.Pages.IdentificationPage.CmdNextSubmit.Wait.ForExists(5000)
    End Sub

    <Fact>
    Public Sub PhoneStepsTypeAreaCodeAndPrefix()
        Open("contact.html")
        _test.NonModal_Popup_Template_CodedStep2()
        _test.NonModal_Popup_Template_CodedStep()
        Assert.Equal("517", _test.Pages.YourContactInformation_2.TxtAreaPhone1Text.Text)
        Assert.Equal("313", _test.Pages.YourContactInformation_1.Txt3DigitPhone1Text.Text)
    End Sub

    <Fact>
    Public Sub VerifyFailsOnTheAssertionOnlyWhileThePhoneMessageShows()
        Open("contact.html")
        _test.NonModal_Popup_Template_CodedStep2()
        _test.NonModal_Popup_Template_CodedStep()
        _test.NonModal_Popup_Template_CodedStep1()
        ' A non-digit keeps the phone message showing, so the verify step must throw
        ' AssertException; after typing "1234" it must pass.
        _test.Pages.YourContactInformation_2.Txt4DigitPhone1Text.Text = "12a4"
        Assert.Throws(Of ArtOfTest.Common.UnitTesting.AssertException)(AddressOf _test.NonModal_Popup_Template_CodedStep1)
        _test.Pages.YourContactInformation_2.Txt4DigitPhone1Text.Text = "1234"
        _test.NonModal_Popup_Template_CodedStep1()
    End Sub

    <Fact>
    Public Sub EveryPropertyOfEveryPageFindsItsElement()
        Dim files As New Dictionary(Of String, String) From {
            {"FordCarsSUVsTrucks", "ford"}, {"IdentificationPage", "identification"},
            {"EquipmentPage", "equipment"}, {"YourVehicleCondition", "condition"}}
        For Each page In GetType(Pages).GetProperties()
            ' Pages missing from the dictionary get Nothing, so If falls back to "contact.html".
            Open(If(files.GetValueOrDefault(page.Name), "contact") & ".html")
            Dim container = page.GetValue(_test.Pages)
            For Each element In container.GetType().GetProperties()
                ' ForExists throws TimeoutException after 1000 ms, which fails the test for any
                ' property whose clauses match nothing.
                CType(element.GetValue(container), HtmlControl).Wait.ForExists(1000)
            Next
        Next
    End Sub

    <Fact>
    Public Sub AnElementThatNeverComesTimesOutNamingItsExpression()
        Open("ford.html")
        ' ford.html has no phone message element, so the step's wait times out, and its message
        ' lists the clauses.
        Dim ex = Assert.Throws(Of TimeoutException)(AddressOf _test.NonModal_Popup_Template_CodedStep1)
        Assert.Contains("id=lblPhone1Msg", ex.Message)
    End Sub
End Class
