' Holds four display colors with built-in defaults and stores them as signed ARGB integers in an
' XML file beside the executable. GetColors is the entry point: it loads the file when one exists,
' and otherwise writes the current defaults first and reads them back, so the file is created on
' first use. LoadXML and SaveXML share the color fields and the in-memory document, and the
' element names each one uses must match. Every method rewraps failures with its own name in front
' of the message and keeps the original as the inner exception.
Option Explicit On
Imports System.IO
Imports System.Xml

Public Class clsCustomize
    ''' <summary>
    ''' The path is fixed at construction from the application's startup folder, and both loading
    ''' and saving use it.
    ''' </summary>
    Private sXmlFile As String = Application.StartupPath & "\MyColors.xml"
    Private myXdoc As New XDocument

    Private myFormBackColor As Color
    Private myHomeColor As Color
    Private myVisColor As Color
    Private mySelButtonColor As Color
    ''' <summary>
    ''' These defaults stand until LoadXML replaces them, and they are what SaveXML writes when no
    ''' file exists yet.
    ''' </summary>
    Public Sub New()
        Try
            myFormBackColor = Color.FromKnownColor(KnownColor.Control)
            myHomeColor = Color.Blue
            myVisColor = Color.Red
            mySelButtonColor = Color.LightGreen
        Catch ex As Exception
            Throw New Exception("clsCustomize.New->" & ex.Message, ex)
        End Try
    End Sub

#Region "Public Properties"
    Public Property FormBackColor() As Color
        Get
            Return myFormBackColor
        End Get
        Set(ByVal value As Color)
            myFormBackColor = value
        End Set
    End Property

    Public Property HomeColor() As Color
        Get
            Return myHomeColor
        End Get
        Set(ByVal value As Color)
            myHomeColor = value
        End Set
    End Property

    Public Property VisitorColor() As Color
        Get
            Return myVisColor
        End Get
        Set(ByVal value As Color)
            myVisColor = value
        End Set
    End Property

    Public Property SelectedButtonColor() As Color
        Get
            Return mySelButtonColor
        End Get
        Set(ByVal value As Color)
            mySelButtonColor = value
        End Set
    End Property
#End Region

#Region "Public Methods"
    Public Sub GetColors()
        Try
            ' When the file exists it is read as is, so saved values override the defaults.
            If File.Exists(sXmlFile) Then
                Call LoadXML()
                Exit Sub
            End If

            ' Saving before loading creates a missing file from the current values before it is
            ' read.
            Call Me.SaveXML()
            Call Me.LoadXML()
            Exit Sub
        Catch ex As Exception
            Throw New Exception("clsCusomize.GetColors->" & ex.Message, ex)
        End Try
    End Sub
#End Region

#Region "Private Methods"
    Public Sub LoadXML()
        Dim rootChildEleList As IEnumerable(Of XElement)
        Try
            myXdoc = XDocument.Load(sXmlFile)

            If Not myXdoc Is Nothing Then
                ' Only a root element named colors is taken, and its children are scanned below.
                rootChildEleList = myXdoc.Elements("colors")
                For Each ele As XElement In rootChildEleList.Elements
                    ' Names are compared as plain text. Unknown children are skipped, and a
                    ' missing child leaves that color unchanged.
                    Select Case ele.Name
                        Case Is = "form"
                            ' CInt turns the stored text back into the signed ARGB integer, so
                            ' Blue, stored as -16776961, comes back as Blue. Text that is not
                            ' numeric makes CInt throw.
                            myFormBackColor = Color.FromArgb(CInt(ele.Value))
                        Case Is = "home"
                            myHomeColor = Color.FromArgb(CInt(ele.Value))
                        Case Is = "visitor"
                            myVisColor = Color.FromArgb(CInt(ele.Value))
                        Case Is = "selbutton"
                            mySelButtonColor = Color.FromArgb(CInt(ele.Value))
                    End Select
                Next
            End If

        Catch ex As Exception
            Throw New Exception("clsCustomize.LoadXML->" & ex.Message, ex)
        End Try
    End Sub

    Public Sub SaveXML()
        Try
            ' An empty namespace keeps the element names unqualified, which matches the plain
            ' names LoadXML compares against.
            Dim nsp As XNamespace = ""
            Dim name = "colors"
            Dim colr1 = "form"
            Dim colr2 = "home"
            Dim colr3 = "visitor"
            Dim colr4 = "selbutton"

            myXdoc = New XDocument(New XDeclaration("1.0", Nothing, Nothing), Nothing)
            myXdoc.Add(New XElement(nsp.GetName(name), _
                                    New XElement(nsp.GetName(colr1), myFormBackColor.ToArgb), _
                                    New XElement(nsp.GetName(colr2), myHomeColor.ToArgb), _
                                    New XElement(nsp.GetName(colr3), myVisColor.ToArgb), _
                                    New XElement(nsp.GetName(colr4), mySelButtonColor.ToArgb)))

            ' Saving overwrites any existing file at the same path.
            myXdoc.Save(sXmlFile)
        Catch ex As Exception
            Throw New Exception("clsCustomize.SaveXML->" & ex.Message, ex)
        End Try
    End Sub
#End Region

End Class
