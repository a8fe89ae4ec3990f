' Stand-in for Telerik UI for WinForms (Telerik.WinControls, .UI, .UI.Data, .Themes), which no
' registry here serves. It holds only the members that WelriNix's forms use; each control hands on
' to the Windows Forms control that does the work, and the look stays the Windows Forms default.
Imports System.ComponentModel
Imports System.Windows.Forms

Namespace Telerik.WinControls

    Public NotInheritable Class ThemeResolutionService
        Public Shared Property ApplicationThemeName As String
    End Class

    ''' <summary>The element settings that the designer files set; kept, with no effect on the look.</summary>
    Public Class RootRadElement
        Public Property ApplyShapeToControl As Boolean
        Public Property StretchVertically As Boolean
        Public Property Padding As Padding
    End Class

End Namespace

Namespace Telerik.WinControls.Themes

    Public Class Office2010BlackTheme
        Inherits Component
    End Class

End Namespace

Namespace Telerik.WinControls.UI.Data

    Public Class PositionChangedEventArgs
        Inherits EventArgs
    End Class

    Public Delegate Sub PositionChangedEventHandler(ByVal sender As Object, ByVal e As PositionChangedEventArgs)

End Namespace

Namespace Telerik.WinControls.UI

    Public Class RadForm
        Inherits Form
        Implements ISupportInitialize

        Public ReadOnly Property RootElement As New RootRadElement

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class RadButton
        Inherits Button
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class RadLabel
        Inherits Label
        Implements ISupportInitialize

        Public Sub New()
            AutoSize = True
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class RadPanel
        Inherits Panel
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class RadTextBox
        Inherits TextBox
        Implements ISupportInitialize

        Public ReadOnly Property RootElement As New RootRadElement

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A group box whose HeaderText is its caption; the image and margin settings are kept only.</summary>
    Public Class RadGroupBox
        Inherits GroupBox
        Implements ISupportInitialize

        Public ReadOnly Property RootElement As New RootRadElement
        Public Property FooterImageIndex As Integer
        Public Property FooterImageKey As String
        Public Property HeaderImageIndex As Integer
        Public Property HeaderImageKey As String
        Public Property HeaderMargin As Padding

        Public Property HeaderText As String
            Get
                Return Text
            End Get
            Set(ByVal value As String)
                Text = value
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>
    ''' The strip's buttons, which the designer sets only as a number (CType(-1, ...)). A VB Enum
    ''' must name a member, and nothing names one, so the number converts to this instead.
    ''' </summary>
    Public Structure StripViewButtons
        Public Shared Widening Operator CType(ByVal value As Integer) As StripViewButtons
            Return New StripViewButtons
        End Operator
    End Structure

    Public Class RadPageViewStripElement
        Public Property StripButtons As StripViewButtons
    End Class

    Public Class RadPageViewPage
        Inherits TabPage
    End Class

    ''' <summary>Pages shown as tabs.</summary>
    Public Class RadPageView
        Inherits TabControl
        Implements ISupportInitialize

        Private ReadOnly stripElement As New RadPageViewStripElement

        Public Property SelectedPage As RadPageViewPage
            Get
                Return CType(SelectedTab, RadPageViewPage)
            End Get
            Set(ByVal value As RadPageViewPage)
                SelectedTab = value
            End Set
        End Property

        Public Function GetChildAt(ByVal index As Integer) As Object
            Return stripElement
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>
    ''' A list that cannot be typed into. SelectedIndexChanged carries PositionChangedEventArgs.
    ''' </summary>
    Public Class RadDropDownList
        Inherits ComboBox
        Implements ISupportInitialize

        Public Shadows Event SelectedIndexChanged As Data.PositionChangedEventHandler

        Public Sub New()
            DropDownStyle = ComboBoxStyle.DropDownList
        End Sub

        Protected Overrides Sub OnSelectedIndexChanged(ByVal e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            RaiseEvent SelectedIndexChanged(Me, New Data.PositionChangedEventArgs())
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>
    ''' A picker that can be empty: a Value equal to NullDate empties it, so that Text is "" and
    ''' nothing is shown; any other Value shows in the chosen Format. MinDate and NullDate may lie
    ''' before the earliest date that the Windows Forms picker takes.
    ''' </summary>
    Public Class RadDateTimePicker
        Inherits DateTimePicker
        Implements ISupportInitialize

        Private isNull As Boolean
        Private shownFormat As DateTimePickerFormat = DateTimePickerFormat.Long

        Public Property NullDate As Date

        Public Shadows WriteOnly Property MinDate As Date
            Set(ByVal value As Date)
                MyBase.MinDate = If(value < DateTimePicker.MinimumDateTime, DateTimePicker.MinimumDateTime, value)
            End Set
        End Property

        Public Shadows Property Format As DateTimePickerFormat
            Get
                Return shownFormat
            End Get
            Set(ByVal value As DateTimePickerFormat)
                shownFormat = value
                If Not isNull Then MyBase.Format = value
            End Set
        End Property

        Public Shadows Property Value As Date
            Get
                Return If(isNull, NullDate, MyBase.Value)
            End Get
            Set(ByVal value As Date)
                If value = NullDate Then
                    If isNull Then Exit Property
                    isNull = True
                    CustomFormat = " "
                    MyBase.Format = DateTimePickerFormat.Custom
                    OnValueChanged(EventArgs.Empty)
                Else
                    Dim wasNull As Boolean = isNull
                    isNull = False
                    MyBase.Format = shownFormat
                    If MyBase.Value = value AndAlso wasNull Then OnValueChanged(EventArgs.Empty)
                    MyBase.Value = value
                End If
            End Set
        End Property

        Public Property NullableValue As Date?
            Get
                Return If(isNull, CType(Nothing, Date?), MyBase.Value)
            End Get
            Set(ByVal value As Date?)
                Me.Value = If(value.HasValue, value.Value, NullDate)
            End Set
        End Property

        Public Overrides Property Text As String
            Get
                Return If(isNull, "", MyBase.Text)
            End Get
            Set(ByVal value As String)
                Dim parsed As Date
                If Date.TryParse(value, parsed) Then Me.Value = parsed
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
