' STAND-IN: a plain replacement for the chart control of System.Windows.Forms.DataVisualization.
' Mono's copy of that assembly is an empty shell that throws, so on other systems than Windows
' DorvaVel builds against this one. It holds only the types and members that DorvaVel uses and
' keeps what the code sets: chart areas, axes, series and their points, legends and titles.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Enum ChartDashStyle
        NotSet
        Dash
        Solid
    End Enum

    Public Enum TickMarkStyle
        None
        InsideArea
        AcrossAxis
    End Enum

    Public Enum BorderSkinStyle
        None
        Emboss
    End Enum

    Public Enum LegendStyle
        Table
        Column
    End Enum

    Public Enum Docking
        Right
        Top
    End Enum

    Public Enum SeriesChartType
        Line
    End Enum

    Public Enum ChartImageFormat
        Png
    End Enum

    ''' <summary>An element that a collection can find by name.</summary>
    Public MustInherit Class ChartNamedElement
        Public Property Name As String = String.Empty
    End Class

    Public Class ChartNamedElementCollection(Of T As {ChartNamedElement, New})
        Inherits Collection(Of T)

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As T
            Get
                For Each element As T In Me
                    If element.Name = name Then Return element
                Next
                Throw New ArgumentException("No chart element named '" & name & "'.")
            End Get
        End Property

        Public Overloads Function Add(ByVal name As String) As T
            Dim element As New T With {.Name = name}
            Add(element)
            Return element
        End Function
    End Class

    Public Class BorderSkin
        Public Property SkinStyle As BorderSkinStyle
        Public Property BackColor As Color
        Public Property BorderWidth As Integer
    End Class

    Public Class Grid
        Public Property LineColor As Color = Color.Black
        Public Property LineDashStyle As ChartDashStyle = ChartDashStyle.Solid
    End Class

    Public Class TickMark
        Public Property Enabled As Boolean = True
        Public Property TickMarkStyle As TickMarkStyle = TickMarkStyle.AcrossAxis
    End Class

    Public Class LabelStyle
        Public Property Font As Font = New Font("Microsoft Sans Serif", 8)
    End Class

    Public Class Axis
        Public Property Title As String = String.Empty
        Public Property TitleFont As Font = New Font("Microsoft Sans Serif", 8)
        Public Property LabelStyle As New LabelStyle
        Public Property Minimum As Double = Double.NaN
        Public Property Maximum As Double = Double.NaN
        Public Property Interval As Double
        Public Property IsMarginVisible As Boolean = True
        Public Property IsLabelAutoFit As Boolean = True
        Public Property MajorGrid As New Grid
        Public Property MajorTickMark As New TickMark
        Public Property MinorTickMark As New TickMark With {.Enabled = False}
    End Class

    Public Class ChartArea
        Inherits ChartNamedElement
        Public Property BorderDashStyle As ChartDashStyle
        Public Property AxisX As New Axis
        Public Property AxisY As New Axis
    End Class

    Public Class ElementPosition
        Public Property Auto As Boolean = True
        Public Property X As Single
        Public Property Y As Single
        Public Property Width As Single
        Public Property Height As Single
    End Class

    Public Class Legend
        Inherits ChartNamedElement
        Public Property Enabled As Boolean = True
        Public Property LegendStyle As LegendStyle
        Public Property Docking As Docking
        Public Property Position As New ElementPosition
    End Class

    Public Class Title
        Public Property Text As String = String.Empty
        Public Property Font As Font = New Font("Microsoft Sans Serif", 8)
    End Class

    Public Class TitleCollection
        Inherits Collection(Of Title)

        Public Overloads Function Add(ByVal text As String) As Title
            Dim title As New Title With {.Text = text}
            Add(title)
            Return title
        End Function
    End Class

    Public Class DataPoint
        Public Property XValue As Double
        Public Property YValues As Double()
    End Class

    Public Class DataPointCollection
        Inherits Collection(Of DataPoint)

        Public Function AddXY(ByVal xValue As Double, ByVal yValue As Double) As Integer
            Add(New DataPoint With {.XValue = xValue, .YValues = {yValue}})
            Return Count - 1
        End Function
    End Class

    Public Class Series
        Inherits ChartNamedElement
        Public Property ChartArea As String = String.Empty
        Public Property Legend As String = String.Empty
        Public Property BorderColor As Color
        Public Property BorderWidth As Integer = 1
        Public Property Color As Color = Color.Blue
        Public Property ChartType As SeriesChartType
        Public ReadOnly Property Points As New DataPointCollection

        Public Sub New()
        End Sub

        Public Sub New(ByVal name As String)
            Me.Name = name
        End Sub
    End Class

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Public ReadOnly Property ChartAreas As New ChartNamedElementCollection(Of ChartArea)
        Public ReadOnly Property Series As New ChartNamedElementCollection(Of Series)
        Public ReadOnly Property Legends As New ChartNamedElementCollection(Of Legend)
        Public ReadOnly Property Titles As New TitleCollection
        Public ReadOnly Property BorderSkin As New BorderSkin
        Public Property BorderlineWidth As Integer = 1
        Public Property BorderlineDashStyle As ChartDashStyle
        Public Property BorderlineColor As Color = Color.Black
        Public Property DataSource As Object

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public Sub SaveImage(ByVal imageFileName As String, ByVal format As ChartImageFormat)
        End Sub
    End Class

End Namespace
