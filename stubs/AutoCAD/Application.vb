' Stand-in for AutoCAD, a CAD system that is not rebuilt here. It holds one drawing in memory,
' with only the members that SymeNia calls, and writes one line to standard output for each call,
' so that a user sees what reached the drawing.
Imports System.Globalization
Imports System.Runtime.InteropServices

''' <summary>
''' The AutoCAD program that CreateObject("AutoCAD.Application") starts.
''' </summary>
<ProgId("AutoCAD.Application")>
Public Class Application
    ''' <summary>
    ''' The AutoCAD started last, which GetObject hands back.
    ''' </summary>
    Friend Shared Running As Application
    Private isVisible As Boolean

    Public Sub New()
        Running = Me
        Console.WriteLine("AutoCAD: started with a new drawing")
    End Sub

    Public ReadOnly Property ActiveDocument As New Document

    Public Property Visible As Boolean
        Get
            Return isVisible
        End Get
        Set(ByVal value As Boolean)
            isVisible = value
            Console.WriteLine("AutoCAD: Visible = " & value)
        End Set
    End Property
End Class

''' <summary>
''' The drawing: its layers, its model space, its system variables and the commands sent to it.
''' </summary>
Public Class Document
    Public ReadOnly Variables As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
    Public ReadOnly Commands As New List(Of String)

    Public ReadOnly Property Layers As New Layers
    Public ReadOnly Property ModelSpace As New ModelSpace(Me)

    Public Sub SetVariable(ByVal name As String, ByVal value As Object)
        Variables(name) = value
        Console.WriteLine("AutoCAD: SetVariable " & name & " = " & Convert.ToString(value, CultureInfo.InvariantCulture))
    End Sub

    Public Sub SendCommand(ByVal text As String)
        Commands.Add(text)
        Console.WriteLine("AutoCAD: SendCommand """ & text & """")
    End Sub
End Class

''' <summary>
''' The drawing's layers. Layer "0" is there from the start; names are matched without regard to case.
''' </summary>
Public Class Layers
    Private ReadOnly list As New List(Of Layer) From {New Layer("0")}

    Public ReadOnly Property Count As Integer
        Get
            Return list.Count
        End Get
    End Property

    Public Function Item(ByVal index As Integer) As Layer
        Return list(index)
    End Function

    ''' <summary>
    ''' Returns the layer of that name, adding it when the drawing does not hold it yet.
    ''' </summary>
    Public Function Add(ByVal name As String) As Layer
        Dim layer As Layer = Find(name)
        If layer Is Nothing Then
            layer = New Layer(name)
            list.Add(layer)
        End If
        Console.WriteLine("AutoCAD: Layers.Add " & name & " (" & list.Count & " layers)")
        Return layer
    End Function

    Friend Function Find(ByVal name As String) As Layer
        Return list.Find(Function(layer) String.Equals(layer.Name, name, StringComparison.OrdinalIgnoreCase))
    End Function
End Class

Public Class Layer
    Public Sub New(ByVal name As String)
        Me.Name = name
    End Sub

    Public ReadOnly Property Name As String
End Class

''' <summary>
''' The drawing's objects, in the order they were added.
''' </summary>
Public Class ModelSpace
    Inherits List(Of Entity)
    Private ReadOnly drawing As Document

    Friend Sub New(ByVal drawing As Document)
        Me.drawing = drawing
    End Sub

    Public Function AddPoint(ByVal point As Double()) As Entity
        Return Place(New Entity(drawing, Count + 1, Nothing, point, 0))
    End Function

    Public Function AddText(ByVal text As String, ByVal point As Double(), ByVal height As Double) As Entity
        Return Place(New Entity(drawing, Count + 1, text, point, height))
    End Function

    Private Function Place(ByVal entity As Entity) As Entity
        Add(entity)
        Console.WriteLine("AutoCAD: [" & entity.Handle & "] " & entity.ToString())
        Return entity
    End Function
End Class

''' <summary>
''' A point (Text is Nothing) or a text. Its colour starts as ByLayer (256), its layer as "0".
''' </summary>
Public Class Entity
    Public ReadOnly Handle As Integer
    Public ReadOnly Text As String
    Public ReadOnly Position As Double()
    Public ReadOnly Height As Double
    Private ReadOnly drawing As Document
    Private colorNumber As Integer = 256
    Private layerName As String = "0"

    Friend Sub New(ByVal drawing As Document, ByVal handle As Integer, ByVal text As String, ByVal point As Double(), ByVal height As Double)
        Me.drawing = drawing
        Me.Handle = handle
        Me.Text = text
        Position = CType(point.Clone(), Double())
        Me.Height = height
    End Sub

    Public Property Color As Integer
        Get
            Return colorNumber
        End Get
        Set(ByVal value As Integer)
            colorNumber = value
            Console.WriteLine("AutoCAD: [" & Handle & "] Color = " & value)
        End Set
    End Property

    ''' <summary>
    ''' Only a layer that the drawing holds can be given.
    ''' </summary>
    Public Property Layer As String
        Get
            Return layerName
        End Get
        Set(ByVal value As String)
            If drawing.Layers.Find(value) Is Nothing Then
                Throw New ArgumentException("The drawing holds no layer """ & value & """.")
            End If
            layerName = value
            Console.WriteLine("AutoCAD: [" & Handle & "] Layer = " & value)
        End Set
    End Property

    Public Overrides Function ToString() As String
        Dim at As String = String.Join(",", Array.ConvertAll(Position, Function(v) v.ToString(CultureInfo.InvariantCulture)))
        If Text Is Nothing Then
            Return "Point at " & at
        End If
        Return "Text """ & Text & """ at " & at & ", height " & Height.ToString(CultureInfo.InvariantCulture)
    End Function
End Class
