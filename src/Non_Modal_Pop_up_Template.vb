' Holds coded steps for a WebAii test, all reaching page elements through one shared Pages object.
' Pages is built lazily from Manager.Current on first use and cached in a field. The steps click a
' trade-in span, write '313' and '517' into two phone inputs on YourContactInformation_2, and
' check that a phone message span on YourContactInformation_1 is not visible.
Option Strict Off
Option Explicit On

Imports ArtOfTest.Common.UnitTesting
Imports ArtOfTest.WebAii.Core
Imports ArtOfTest.WebAii.Controls.HtmlControls
Imports ArtOfTest.WebAii.Popups
Imports ArtOfTest.WebAii.Design
Imports ArtOfTest.WebAii.Design.Execution
Imports ArtOfTest.WebAii.Win32
Imports ArtOfTest.WebAii.Win32.Dialogs
Imports ArtOfTest.WebAii.TestTemplates

Public Class Non_Modal_Pop_up_Template
    Inherits BaseWebAiiTest

#Region " Webaii Test Code Generation - v6.0 "
    '------------------------------------------------------------------------------------------------------------------
    '  Do not modify this section.  This code is generated and   
    '  maintained by the Design-time and may be overwritten.  
    '------------------------------------------------------------------------------------------------------------------

#Region " Declarations "
    ''' <summary>
    ''' Cached page map; stays Nothing until the Pages property is first read.
    ''' </summary>
    Private _pages As Pages
#End Region

#Region " Properties "

    Public ReadOnly Property Pages() As Pages
        Get
            ' Builds the map once so every step shares the same instance; Manager.Current must
            ' already be set by then.
            If Me._pages Is Nothing Then
                Me._pages = New Pages(Manager.Current)
            End If
            Return Me._pages
        End Get
    End Property

#End Region

#Region " Verify Methods "

#End Region



#Region "Coded Steps"
    '-------------------------------------------------------------------------
    '  Add your custom code steps in this region. They will not be 
    '  overwritten by the Design-time.
    '-------------------------------------------------------------------------

    <CodedStep("Click 'TradeInValueSpan'")> _
    Public Sub Test_1_CodedStep()
        Me.Pages.FordCarsSUVsTrucks.TradeInValueSpan.Click()
    End Sub

    <CodedStep("Set 'Txt3DigitPhone1Text' text to '313'")> _
    Public Sub NonModal_Popup_Template_CodedStep()
        Me.Pages.YourContactInformation_2.Txt3DigitPhone1Text.Text = "313"
    End Sub

    <CodedStep("Set 'Txt3AreaPhone1Text' text to '517'")> _
    Public Sub NonModal_Popup_Template_CodedStep2()
        Me.Pages.YourContactInformation_2.TxtAreaPhone1Text.Text = "517"
    End Sub

    <CodedStep("Verify element 'LblPhone1MsgSpan' 'is not' visible.")> _
    Public Sub NonModal_Popup_Template_CodedStep1()
        Dim element As HtmlSpan = Me.Pages.YourContactInformation_1.LblPhone1MsgSpan
        ' Waits up to 5000 ms for the span to exist, so the visibility check runs against an
        ' element that is present in the page.
        element.Wait.ForExists(5000)
        Assert.IsFalse(element.IsVisible())
    End Sub

#End Region


#End Region

End Class
