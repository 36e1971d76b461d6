' Stands in for Dundas.Gauges.WinControl (Dundas Gauge for .NET, WinForms), which can't be had here.
' Only what Frm_clock uses: a GaugeContainer control holding one circular gauge with a 0-12 scale and the
' pointers Hour, Min and Sec. It draws the gauge's frame, the scale's ticks and labels, and each pointer
' at its Value; setting a Value redraws the container. Positions and sizes are percents, as in the designer.
Imports System.Drawing.Drawing2D

Namespace Dundas.Gauges.WinControl

    Public Enum BackFrameShape
        Rectangular
        Circular
    End Enum

    Public Enum BackFrameStyle
        None
        Edged
    End Enum

    Public Enum NeedleStyle
        NeedleStyle2
        NeedleStyle3
    End Enum

    ''' <summary>A point or size in percents of the parent (Location.X, PivotPoint.Y, Size.Width ...).</summary>
    Public Class GaugeLocation
        Public X As Single
        Public Y As Single
    End Class

    Public Class GaugeSize
        Public Width As Single = 100.0!
        Public Height As Single = 100.0!
    End Class

    Public Class BackFrame
        Public Shape As BackFrameShape = BackFrameShape.Circular
        Public Style As BackFrameStyle = BackFrameStyle.None
    End Class

    Public Class LabelStyle
        Public DistanceFromScale As Single = 2.0!
        Public Font As Font = New Font(FontFamily.GenericSansSerif, 14.0!)
    End Class

    Public MustInherit Class NamedElement
        Public Name As String = ""
        ' The gauge or container that holds this element; a change redraws through it.
        Friend Owner As NamedElement
        Friend Container As GaugeContainer

        Friend Sub Redraw()
            Dim e As NamedElement = Me
            While e.Owner IsNot Nothing
                e = e.Owner
            End While
            If e.Container IsNot Nothing Then e.Container.Invalidate()
        End Sub
    End Class

    ''' <summary>Elements found by their Name.</summary>
    Public Class NamedCollection(Of T As NamedElement)
        Implements IEnumerable(Of T)
        Private ReadOnly List As New List(Of T)
        Private ReadOnly Owner As NamedElement
        Private ReadOnly Container As GaugeContainer

        Friend Sub New(ByVal owner As NamedElement, ByVal container As GaugeContainer)
            Me.Owner = owner
            Me.Container = container
        End Sub

        Public Sub Add(ByVal item As T)
            item.Owner = Owner
            item.Container = Container
            List.Add(item)
            item.Redraw()
        End Sub

        Default Public ReadOnly Property Item(ByVal name As String) As T
            Get
                For Each e As T In List
                    If e.Name = name Then Return e
                Next
                Throw New ArgumentException("No element named '" & name & "'.")
            End Get
        End Property

        Friend Function ItemAt(ByVal index As Integer) As T
            Return List(index)
        End Function

        Public ReadOnly Property Count() As Integer
            Get
                Return List.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator(Of T) Implements IEnumerable(Of T).GetEnumerator
            Return List.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return List.GetEnumerator()
        End Function
    End Class

    Public Class InputValue
        Inherits NamedElement
    End Class

    ''' <summary>
    ''' A range holds nothing in this stub, and Paint never draws the gauge's Ranges. In Dundas, a
    ''' range is drawn as a band on its scale.
    ''' </summary>
    Public Class CircularRange
        Inherits NamedElement
    End Class

    Public Class CircularScale
        Inherits NamedElement
        Public ReadOnly LabelStyle As New LabelStyle
        Public Minimum As Double = 0
        Public Maximum As Double = 100
        ''' <summary>In percents of the gauge's size.</summary>
        Public Radius As Single = 37.0!
        ''' <summary>Degrees, 0 at the bottom, clockwise.</summary>
        Public StartAngle As Single = 20.0!
        Public SweepAngle As Single = 320.0!

        ''' <summary>The point at a value, at a radius in pixels.</summary>
        Friend Function PointAt(ByVal value As Double, ByVal center As PointF, ByVal r As Single) As PointF
            Dim v As Double = Math.Max(Minimum, Math.Min(Maximum, value))
            Dim a As Double = (StartAngle + (v - Minimum) / (Maximum - Minimum) * SweepAngle) * Math.PI / 180
            Return New PointF(CSng(center.X - r * Math.Sin(a)), CSng(center.Y + r * Math.Cos(a)))
        End Function
    End Class

    Public Class CircularPointer
        Inherits NamedElement
        Private mValue As Double
        Public NeedleStyle As NeedleStyle = NeedleStyle.NeedleStyle2
        ''' <summary>In percents of the gauge's size.</summary>
        Public Width As Single = 15.0!
        Public BorderWidth As Integer = 1
        Public BorderColor As Color = Color.Gray
        Public FillColor As Color = Color.White
        Public FillGradientEndColor As Color = Color.Red

        Public Property Value() As Double
            Get
                Return mValue
            End Get
            Set(ByVal v As Double)
                If v <> mValue Then
                    mValue = v
                    Redraw()
                End If
            End Set
        End Property
    End Class

    Public Class CircularGauge
        Inherits NamedElement
        Public ReadOnly BackFrame As New BackFrame
        Public ReadOnly Location As New GaugeLocation
        Public ReadOnly PivotPoint As New GaugeLocation
        Public ReadOnly Size As New GaugeSize
        Public ReadOnly Pointers As NamedCollection(Of CircularPointer)
        Public ReadOnly Ranges As NamedCollection(Of CircularRange)
        Public ReadOnly Scales As NamedCollection(Of CircularScale)

        Public Sub New()
            PivotPoint.X = 50.0!
            PivotPoint.Y = 50.0!
            Pointers = New NamedCollection(Of CircularPointer)(Me, Nothing)
            Ranges = New NamedCollection(Of CircularRange)(Me, Nothing)
            Scales = New NamedCollection(Of CircularScale)(Me, Nothing)
        End Sub

        Friend Sub Paint(ByVal g As Graphics, ByVal area As Rectangle)
            ' The gauge keeps its circle square inside its share of the container.
            Dim w As Single = area.Width * Size.Width / 100, h As Single = area.Height * Size.Height / 100
            Dim side As Single = Math.Min(w, h)
            Dim box As New RectangleF(area.X + area.Width * Location.X / 100 + (w - side) / 2, area.Y + area.Height * Location.Y / 100 + (h - side) / 2, side, side)
            If side < 4 Then Exit Sub
            GaugeContainer.PaintFrame(g, box, BackFrame)
            Dim center As New PointF(box.X + side * PivotPoint.X / 100, box.Y + side * PivotPoint.Y / 100)
            For Each scale As CircularScale In Scales
                PaintScale(g, scale, center, side)
            Next
            ' Pointers move on the first scale.
            If Scales.Count = 0 Then Exit Sub
            Dim first As CircularScale = Scales.ItemAt(0)
            For Each p As CircularPointer In Pointers
                PaintPointer(g, first, p, center, side)
            Next
            g.FillEllipse(Brushes.DimGray, center.X - side * 0.04!, center.Y - side * 0.04!, side * 0.08!, side * 0.08!)
        End Sub

        Private Sub PaintScale(ByVal g As Graphics, ByVal scale As CircularScale, ByVal center As PointF, ByVal side As Single)
            Dim r As Single = side * scale.Radius / 100
            Dim range As Double = scale.Maximum - scale.Minimum
            If range <= 0 Then Exit Sub
            Dim major As Double = If(range <= 12, 1, range / 10)
            Dim full As Boolean = scale.SweepAngle >= 360
            Using pen As New Pen(Color.Black, Math.Max(1.0!, side / 100)), thin As New Pen(Color.Gray, 1.0!), brush As New SolidBrush(Color.Black)
                Dim minor As Double = major / 5
                For i As Integer = 0 To CInt(range / minor)
                    Dim v As Double = scale.Minimum + i * minor
                    Dim isMajor As Boolean = (i Mod 5 = 0)
                    Dim len As Single = If(isMajor, side * 0.06!, side * 0.025!)
                    g.DrawLine(If(isMajor, pen, thin), scale.PointAt(v, center, r), scale.PointAt(v, center, r - len))
                    ' On a full circle the first label sits under the last one.
                    If isMajor AndAlso Not (full AndAlso i = 0) Then
                        Dim text As String = v.ToString("0.##")
                        Dim sz As SizeF = g.MeasureString(text, scale.LabelStyle.Font)
                        Dim lr As Single = r - side * 0.06! - side * scale.LabelStyle.DistanceFromScale / 100 - Math.Max(sz.Width, sz.Height) / 2
                        Dim at As PointF = scale.PointAt(v, center, lr)
                        g.DrawString(text, scale.LabelStyle.Font, brush, at.X - sz.Width / 2, at.Y - sz.Height / 2)
                    End If
                Next
            End Using
        End Sub

        Private Sub PaintPointer(ByVal g As Graphics, ByVal scale As CircularScale, ByVal p As CircularPointer, ByVal center As PointF, ByVal side As Single)
            Dim r As Single = side * scale.Radius / 100
            Dim tip As PointF = scale.PointAt(p.Value, center, r * 0.9!)
            Dim dx As Single = tip.X - center.X, dy As Single = tip.Y - center.Y
            Dim length As Single = CSng(Math.Sqrt(dx * dx + dy * dy))
            If length < 1 Then Exit Sub
            ' Unit vectors along the needle and across it.
            Dim ux As Single = dx / length, uy As Single = dy / length
            Dim half As Single = side * p.Width / 200
            Dim tail As Single = If(p.NeedleStyle = NeedleStyle.NeedleStyle3, length * 0.08!, length * 0.2!)
            Dim shoulder As Single = If(p.NeedleStyle = NeedleStyle.NeedleStyle3, length * 0.75!, 0)
            Dim pts As New List(Of PointF)
            pts.Add(New PointF(center.X - ux * tail, center.Y - uy * tail))
            pts.Add(New PointF(center.X - uy * half + ux * shoulder, center.Y + ux * half + uy * shoulder))
            pts.Add(tip)
            pts.Add(New PointF(center.X + uy * half + ux * shoulder, center.Y - ux * half + uy * shoulder))
            Using brush As New LinearGradientBrush(pts(0), tip, p.FillColor, p.FillGradientEndColor)
                g.FillPolygon(brush, pts.ToArray())
            End Using
            If p.BorderWidth > 0 Then
                Using pen As New Pen(p.BorderColor, p.BorderWidth)
                    g.DrawPolygon(pen, pts.ToArray())
                End Using
            End If
        End Sub
    End Class

    Public Class GaugeContainer
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize
        Private Initializing As Boolean
        Public ReadOnly BackFrame As New BackFrame
        Public ReadOnly CircularGauges As NamedCollection(Of CircularGauge)
        Public ReadOnly Values As NamedCollection(Of InputValue)

        Public Sub New()
            BackFrame.Shape = BackFrameShape.Rectangular
            CircularGauges = New NamedCollection(Of CircularGauge)(Nothing, Me)
            Values = New NamedCollection(Of InputValue)(Nothing, Me)
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
            Initializing = True
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
            Initializing = False
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            If Initializing Then Exit Sub
            e.Graphics.SmoothingMode = SmoothingMode.AntiAlias
            PaintFrame(e.Graphics, New RectangleF(0, 0, ClientSize.Width - 1, ClientSize.Height - 1), BackFrame)
            For Each gauge As CircularGauge In CircularGauges
                gauge.Paint(e.Graphics, ClientRectangle)
            Next
        End Sub

        Friend Shared Sub PaintFrame(ByVal g As Graphics, ByVal box As RectangleF, ByVal frame As BackFrame)
            If frame.Style = BackFrameStyle.None OrElse box.Width < 4 OrElse box.Height < 4 Then Exit Sub
            Dim edge As Single = Math.Max(2.0!, Math.Min(box.Width, box.Height) * 0.04!)
            Using outer As New LinearGradientBrush(box, Color.Gainsboro, Color.DimGray, LinearGradientMode.ForwardDiagonal), face As New SolidBrush(Color.White)
                Dim inner As New RectangleF(box.X + edge, box.Y + edge, box.Width - 2 * edge, box.Height - 2 * edge)
                If frame.Shape = BackFrameShape.Circular Then
                    g.FillEllipse(outer, box)
                    g.FillEllipse(face, inner)
                Else
                    g.FillRectangle(outer, box)
                    g.FillRectangle(face, inner)
                End If
            End Using
        End Sub
    End Class

End Namespace
