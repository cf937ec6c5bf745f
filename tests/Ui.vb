''' <summary>
''' Starts Form7 as Sub Main does, with a new stand-in AutoCAD that its Form7_Load then finds running.
''' </summary>
Module Ui
    Public Drawing As AutoCAD.Document

    ReadOnly Property Palette As Form23
        Get
            Return SymeNia.My.MyProject.Forms.Form23
        End Get
    End Property

    Function Start() As Form7
        Drawing = New AutoCAD.Application().ActiveDocument
        Dim form As New Form7
        form.Show()
        Application.DoEvents()
        Return form
    End Function
End Module
