' Stand-in for Visual Basic's GetObject, which Mono's run-time can't serve: it has no running-object
' table, so its GetObject always throws "Cannot create ActiveX component.". Form7's unchanged call
' reaches this one, since a module in namespace SymeNia comes before the imported Microsoft.VisualBasic.
Namespace Global.SymeNia
    Public Module RunningObjects
        ''' <summary>
        ''' Returns the stand-in AutoCAD that was already started, as GetObject(, class) returns a
        ''' running program.
        ''' </summary>
        Public Function GetObject(Optional ByVal PathName As String = Nothing, Optional ByVal [Class] As String = Nothing) As Object
            If [Class] = "AutoCAD.Application" AndAlso AutoCAD.Application.Running IsNot Nothing Then
                Return AutoCAD.Application.Running
            End If
            Throw New Exception("Cannot create ActiveX component.")
        End Function
    End Module
End Namespace
