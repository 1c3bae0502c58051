<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What a user sees of a form: the pictures behind its graphs, and its private state where the
''' form shows it only as a drawing.
''' </summary>
Module FormProbe
    Private ReadOnly flags As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance

    Public Function Field(owner As Object, name As String) As Object
        Return owner.GetType().GetField(name, flags).GetValue(owner)
    End Function

    ''' <summary>How many pixels of the graph's picture are of a colour that is wanted.</summary>
    Public Function Pixels(form As Form, graphName As String, wanted As Func(Of Color, Boolean)) As Integer
        Dim picture = CType(Field(Field(form, graphName), "picImg"), Bitmap)
        Dim count = 0
        For x = 0 To picture.Width - 1
            For y = 0 To picture.Height - 1
                If wanted(picture.GetPixel(x, y)) Then count += 1
            Next
        Next
        Return count
    End Function

    Public Function Pixels(form As Form, graphName As String, colour As Color) As Integer
        Return Pixels(form, graphName, Function(pixel) pixel.ToArgb() = colour.ToArgb())
    End Function

    ''' <summary>Makes a new empty folder the working folder, where the forms keep their files.</summary>
    Public Sub InFreshFolder()
        Environment.CurrentDirectory = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())).FullName
    End Sub

    Public Function Shown(Of T As {Form, New})() As T
        Dim form As New T
        form.Show()
        Return form
    End Function
End Module
