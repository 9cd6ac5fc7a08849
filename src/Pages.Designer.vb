Option Strict Off
Option Explicit On

Imports ArtOfTest.Common.UnitTesting
Imports ArtOfTest.WebAii.Controls.HtmlControls
Imports ArtOfTest.WebAii.Core
Imports ArtOfTest.WebAii.Design.Execution
Imports ArtOfTest.WebAii.ObjectModel
Imports ArtOfTest.WebAii.Popups
Imports ArtOfTest.WebAii.Win32
Imports ArtOfTest.WebAii.Win32.Dialogs
Imports ArtOfTest.WebAii.Design
Imports ArtOfTest.WebAii.TestTemplates

Public Class Pages
    Private _manager As Manager

    Public Sub New(ByVal manager As ArtOfTest.WebAii.Core.Manager)
        Me._manager = manager
    End Sub

    'SECTION: Pages Related to this Test ' DO NOT DELETE OR MODIFY THIS LINE!

    Public ReadOnly Property FordCarsSUVsTrucks() As FordCarsSUVsTrucksPage
        Get
            Return New FordCarsSUVsTrucksPage(Me._manager.ActiveBrowser.Find)
        End Get
    End Property

    Public ReadOnly Property IdentificationPage() As IdentificationPagePage
        Get
            Return New IdentificationPagePage(Me._manager.ActiveBrowser.Find)
        End Get
    End Property

    Public ReadOnly Property EquipmentPage() As EquipmentPagePage
        Get
            Return New EquipmentPagePage(Me._manager.ActiveBrowser.Find)
        End Get
    End Property

    Public ReadOnly Property YourVehicleCondition() As YourVehicleConditionPage
        Get
            Return New YourVehicleConditionPage(Me._manager.ActiveBrowser.Find)
        End Get
    End Property

    Public ReadOnly Property YourContactInformation() As YourContactInformationPage
        Get
            Return New YourContactInformationPage(Me._manager.ActiveBrowser.Find)
        End Get
    End Property

    Public ReadOnly Property YourContactInformation_0() As YourContactInformation_0Page
        Get
            Return New YourContactInformation_0Page(Me._manager.ActiveBrowser.Find)
        End Get
    End Property

    Public ReadOnly Property YourContactInformation_1() As YourContactInformation_1Page
        Get
            Return New YourContactInformation_1Page(Me._manager.ActiveBrowser.Find)
        End Get
    End Property

    Public ReadOnly Property YourContactInformation_2() As YourContactInformation_2Page
        Get
            Return New YourContactInformation_2Page(Me._manager.ActiveBrowser.Find)
        End Get
    End Property

    Public ReadOnly Property YourContactInformation_3() As YourContactInformation_3Page
        Get
            Return New YourContactInformation_3Page(Me._manager.ActiveBrowser.Find)
        End Get
    End Property

    Public Class FordCarsSUVsTrucksPage
        Inherits HtmlElementContainer

#Region " Constructors "
        Public Sub New(ByVal find As ArtOfTest.WebAii.Core.Find)
            MyBase.New(find)
        End Sub
#End Region


        Public ReadOnly Property NbspSpan() As HtmlSpan
            Get
                Return Me.Get(Of HtmlSpan)("id=globalnav", "|", "tagIndex=span:0")
            End Get
        End Property
        Public ReadOnly Property EnEspañolLink() As HtmlAnchor
            Get
                Return Me.Get(Of HtmlAnchor)("href=http://www.fordenespanol.com/", "tagname=a")
            End Get
        End Property

        Public ReadOnly Property TradeInValueSpan() As HtmlSpan
            Get
                Return Me.Get(Of HtmlSpan)("TextContent=Trade-in Value", "tagname=span")
            End Get
        End Property

    End Class

    Public Class IdentificationPagePage
        Inherits HtmlElementContainer

#Region " Constructors "
        Public Sub New(ByVal find As ArtOfTest.WebAii.Core.Find)
            MyBase.New(find)
        End Sub
#End Region


        Public ReadOnly Property PoweredIntellipriceLogoGifImage() As HtmlImage
            Get
                Return Me.Get(Of HtmlImage)("src=http://www.intelliprice.com/images/Powered_Intelliprice_logo.gif", "tagname=img")
            End Get
        End Property
        Public ReadOnly Property CmbYear1Select() As HtmlSelect
            Get
                Return Me.Get(Of HtmlSelect)("id=cmbYear1", "tagname=select")
            End Get
        End Property

        Public ReadOnly Property CmbMake1Select() As HtmlSelect
            Get
                Return Me.Get(Of HtmlSelect)("id=cmbMake1", "tagname=select")
            End Get
        End Property

        Public ReadOnly Property CmbModel1Select() As HtmlSelect
            Get
                Return Me.Get(Of HtmlSelect)("id=cmbModel1", "tagname=select")
            End Get
        End Property

        Public ReadOnly Property CmbSeriesSelect() As HtmlSelect
            Get
                Return Me.Get(Of HtmlSelect)("id=cmbSeries", "tagname=select")
            End Get
        End Property

        Public ReadOnly Property CmbColor1Select() As HtmlSelect
            Get
                Return Me.Get(Of HtmlSelect)("id=cmbColor1", "tagname=select")
            End Get
        End Property

        Public ReadOnly Property TxtMileage1Text() As HtmlInputText
            Get
                Return Me.Get(Of HtmlInputText)("id=txtMileage1", "tagname=input")
            End Get
        End Property

        Public ReadOnly Property TxtZip1Text() As HtmlInputText
            Get
                Return Me.Get(Of HtmlInputText)("id=txtZip1", "tagname=input")
            End Get
        End Property

        Public ReadOnly Property CmdNextSubmit() As HtmlInputSubmit
            Get
                Return Me.Get(Of HtmlInputSubmit)("id=cmdNext", "tagname=input")
            End Get
        End Property

    End Class

    Public Class EquipmentPagePage
        Inherits HtmlElementContainer

#Region " Constructors "
        Public Sub New(ByVal find As ArtOfTest.WebAii.Core.Find)
            MyBase.New(find)
        End Sub
#End Region


        Public ReadOnly Property CmdNextSubmit() As HtmlInputSubmit
            Get
                Return Me.Get(Of HtmlInputSubmit)("id=cmdNext", "tagname=input")
            End Get
        End Property

    End Class

    Public Class YourVehicleConditionPage
        Inherits HtmlElementContainer

#Region " Constructors "
        Public Sub New(ByVal find As ArtOfTest.WebAii.Core.Find)
            MyBase.New(find)
        End Sub
#End Region


        Public ReadOnly Property CmdNextSubmit() As HtmlInputSubmit
            Get
                Return Me.Get(Of HtmlInputSubmit)("id=cmdNext", "tagname=input")
            End Get
        End Property

    End Class

    Public Class YourContactInformationPage
        Inherits HtmlElementContainer

#Region " Constructors "
        Public Sub New(ByVal find As ArtOfTest.WebAii.Core.Find)
            MyBase.New(find)
        End Sub
#End Region


        Public ReadOnly Property TxtfNameText() As HtmlInputText
            Get
                Return Me.Get(Of HtmlInputText)("id=txtfName", "tagname=input")
            End Get
        End Property

        Public ReadOnly Property TxtLNameText() As HtmlInputText
            Get
                Return Me.Get(Of HtmlInputText)("id=txtLName", "tagname=input")
            End Get
        End Property

        Public ReadOnly Property TxtStAddrText() As HtmlInputText
            Get
                Return Me.Get(Of HtmlInputText)("id=txtStAddr", "tagname=input")
            End Get
        End Property

        Public ReadOnly Property TxtEMailText() As HtmlInputText
            Get
                Return Me.Get(Of HtmlInputText)("id=txtEMail", "tagname=input")
            End Get
        End Property

        Public ReadOnly Property CmbModelSelect() As HtmlSelect
            Get
                Return Me.Get(Of HtmlSelect)("id=cmbModel", "tagname=select")
            End Get
        End Property

    End Class

    Public Class YourContactInformation_0Page
        Inherits HtmlElementContainer

#Region " Constructors "
        Public Sub New(ByVal find As ArtOfTest.WebAii.Core.Find)
            MyBase.New(find)
        End Sub
#End Region


        Public ReadOnly Property CmbStyleSelect() As HtmlSelect
            Get
                Return Me.Get(Of HtmlSelect)("id=cmbStyle", "tagname=select")
            End Get
        End Property

        Public ReadOnly Property IcmdSubmitImage() As HtmlInputImage
            Get
                Return Me.Get(Of HtmlInputImage)("id=IcmdSubmit", "tagname=input")
            End Get
        End Property

    End Class

    Public Class YourContactInformation_1Page
        Inherits HtmlElementContainer

#Region " Constructors "
        Public Sub New(ByVal find As ArtOfTest.WebAii.Core.Find)
            MyBase.New(find)
        End Sub
#End Region


        Public ReadOnly Property LblPhone1MsgSpan() As HtmlSpan
            Get
                Return Me.Get(Of HtmlSpan)("id=lblPhone1Msg", "tagname=span")
            End Get
        End Property
        Public ReadOnly Property Txt3DigitPhone1Text() As HtmlInputText
            Get
                Return Me.Get(Of HtmlInputText)("id=txt3DigitPhone1", "tagname=input")
            End Get
        End Property

    End Class

    Public Class YourContactInformation_2Page
        Inherits HtmlElementContainer

#Region " Constructors "
        Public Sub New(ByVal find As ArtOfTest.WebAii.Core.Find)
            MyBase.New(find)
        End Sub
#End Region


        Public ReadOnly Property IcmdSubmitImage() As HtmlInputImage
            Get
                Return Me.Get(Of HtmlInputImage)("id=IcmdSubmit", "tagname=input")
            End Get
        End Property

        Public ReadOnly Property Txt4DigitPhone1Text() As HtmlInputText
            Get
                Return Me.Get(Of HtmlInputText)("id=txt4DigitPhone1", "tagname=input")
            End Get
        End Property

        Public ReadOnly Property CmbModelSelect() As HtmlSelect
            Get
                Return Me.Get(Of HtmlSelect)("id=cmbModel", "tagname=select")
            End Get
        End Property

        Public ReadOnly Property Txt3DigitPhone1Text() As HtmlInputText
            Get
                Return Me.Get(Of HtmlInputText)("id=txt3DigitPhone1", "tagname=input")
            End Get
        End Property

        Public ReadOnly Property TxtAreaPhone1Text() As HtmlInputText
            Get
                Return Me.Get(Of HtmlInputText)("id=txtAreaPhone1", "tagname=input")
            End Get
        End Property
        Public ReadOnly Property NbspTableCell() As HtmlTableCell
            Get
                Return Me.Get(Of HtmlTableCell)("id=EnterUserInfo", "|", "tagIndex=td:70")
            End Get
        End Property

    End Class

    Public Class YourContactInformation_3Page
        Inherits HtmlElementContainer

#Region " Constructors "
        Public Sub New(ByVal find As ArtOfTest.WebAii.Core.Find)
            MyBase.New(find)
        End Sub
#End Region


        Public ReadOnly Property LblPhone1MsgSpan() As HtmlSpan
            Get
                Return Me.Get(Of HtmlSpan)("id=lblPhone1Msg", "tagname=span")
            End Get
        End Property

        Public ReadOnly Property BodyTag() As HtmlControl
            Get
                Return Me.Get(Of HtmlControl)("TagIndex=body:0")
            End Get
        End Property

    End Class

End Class
