''' <summary>
''' What the forms share: the AutoCAD colours and ByLayer flags of the points, their names and their
''' heights, the AutoCAD session, and the start.
''' </summary>
Module Module1
    ''' <summary>
    ''' AutoCAD colour numbers of the points, the point names and the heights.
    ''' </summary>
    Public cl1, cl2, cl3 As Integer
    ''' <summary>
    ''' When set, Button3_Click leaves the colour of points, names or heights to their layer.
    ''' </summary>
    Public byl1, byl2, byl3 As Boolean

    Sub Main()
        Application.Run(New Form7)
    End Sub

    ''' <summary>
    ''' Returns the running AutoCAD, or starts one when none runs, with Err.Number left at 0. When
    ''' AutoCAD can't be had, the error goes out to the caller.
    ''' </summary>
    Function StartAutoCADSession() As Object
        Try
            Return GetObject(, "AutoCAD.Application")
        Catch
            Return CreateObject("AutoCAD.Application")
        End Try
    End Function
End Module
