Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts Form7 as Sub Main does, with a new stand-in AutoCAD that Form7_Load then finds running,
''' and answers the modal windows that a click opens.
''' </summary>
Module Ui
    Public Drawing As AutoCAD.Document
    ''' <summary>
    ''' The texts of the message boxes answered so far.
    ''' </summary>
    Public Said As New List(Of String)

    ReadOnly Property Palette As Form23
        Get
            Return SymeNia.My.MyProject.Forms.Form23
        End Get
    End Property

    Function Start() As Form7
        Drawing = New AutoCAD.Application().ActiveDocument
        Said.Clear()
        Dim form As New Form7
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>
    ''' Clicks Button3, answers its report and returns the report's text.
    ''' </summary>
    Function Draw(ByVal form As Form7) As String
        Answer(DialogResult.OK)
        form.Button3.PerformClick()
        Return Said.Last()
    End Function

    ''' <summary>
    ''' Answers the next modal windows in turn from a timer: a message box with the button of the
    ''' DialogResult given, a file dialog with the path given (Nothing cancels it).
    ''' </summary>
    Sub Answer(ByVal ParamArray answers As Object())
        Dim pending As New Queue(Of Object)(answers)
        Dim timer As New Timer With {.Interval = 20}
        AddHandler timer.Tick,
            Sub()
                Dim window As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Visible AndAlso f.Modal)
                If window Is Nothing Then Return
                If window.GetType().Name = "MessageBoxForm" Then
                    Said.Add(Field(window, "msgbox_text"))
                    window.DialogResult = pending.Dequeue()
                Else
                    Dim path As Object = pending.Dequeue()
                    If path Is Nothing Then
                        window.DialogResult = DialogResult.Cancel
                    Else
                        Dim dialog As Object = Field(window, "owner")
                        CType(Field(dialog, "fileNameComboBox"), ComboBox).Text = path
                        CType(Field(dialog, "openSaveButton"), Button).PerformClick()
                    End If
                End If
                If pending.Count = 0 Then timer.Dispose()
            End Sub
        timer.Start()
    End Sub

    Private Function Field(ByVal target As Object, ByVal name As String) As Object
        Dim type As Type = target.GetType()
        Do Until type.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Public) IsNot Nothing
            type = type.BaseType
        Loop
        Return type.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Public).GetValue(target)
    End Function
End Module
