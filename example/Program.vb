' A short example of the test runner's part: starts a browser on the start page (the stand-in site's ford.html when
' none is given), plays the Non-Modal Pop-up Template's steps in order and says whether it passed.
Module Program

    Function Main(args As String()) As Integer
        Using manager As New Manager()
            manager.ActiveBrowser.NavigateTo(If(args.FirstOrDefault(),
                                                New Uri(Path.Combine(AppContext.BaseDirectory, "site", "ford.html")).AbsoluteUri))
            Dim test As New Non_Modal_Pop_up_Template()
            Dim opener = manager.ActiveBrowser
            Dim steps As New List(Of (Name As String, Play As Action)) From {
                Coded(test, NameOf(test.Test_1_CodedStep)),
                ("Connect to the pop-up",
                 Sub()
                     If Not SpinWait.SpinUntil(Function() manager.ActiveBrowser IsNot opener, 10000) Then
                         Throw New TimeoutException("No pop-up opened within 10000 ms")
                     End If
                 End Sub),
                ("Click 'CmdNextSubmit' on IdentificationPage", Sub() test.Pages.IdentificationPage.CmdNextSubmit.Click()),
                ("Click 'CmdNextSubmit' on EquipmentPage", Sub() test.Pages.EquipmentPage.CmdNextSubmit.Click()),
                ("Click 'CmdNextSubmit' on YourVehicleCondition", Sub() test.Pages.YourVehicleCondition.CmdNextSubmit.Click()),
                Coded(test, NameOf(test.NonModal_Popup_Template_CodedStep2)),
                Coded(test, NameOf(test.NonModal_Popup_Template_CodedStep)),
                Coded(test, NameOf(test.NonModal_Popup_Template_CodedStep1))}
            For Each [step] In steps
                Console.WriteLine([step].Name)
                Try
                    [step].Play()
                Catch ex As Exception
                    Console.WriteLine($"failed: {[step].Name}: {ex.Message}")
                    Return 1
                End Try
            Next
        End Using
        Console.WriteLine("passed")
        Return 0
    End Function

    ' A coded step of the test, named by its CodedStep description.
    Private Function Coded(test As Non_Modal_Pop_up_Template, name As String) As (String, Action)
        Dim method = test.GetType().GetMethod(name)
        Return (method.GetCustomAttribute(Of CodedStepAttribute)().Description,
                CType([Delegate].CreateDelegate(GetType(Action), test, method), Action))
    End Function

End Module
