<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests share: each test begins as the program starts, shows Form1 as the program
''' does, and runs the message loop while a job works.
''' </summary>
Module TestApp

    ''' <summary>No form open and storage empty.</summary>
    Public Sub FreshStart()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
            f.Close()
        Next
        Dim storage As String = Path.Combine(Application.StartupPath, "storage")
        If Directory.Exists(storage) Then
            For Each fle As String In Directory.GetFiles(storage)
                File.Delete(fle)
            Next
        End If
    End Sub

    Public Function ShowForm1() As Form1
        Dim fom As New Form1
        fom.Show()
        WaitFor(Function() fom.PictureBox1.Controls.Count > 0)
        Return fom
    End Function

    ''' <summary>The Form1 that a job opened beside the ones given.</summary>
    Public Function OpenedForm1(ParamArray known As Form1()) As Form1
        Dim fom As Form1 = Nothing
        WaitFor(Function()
                    fom = Application.OpenForms.OfType(Of Form1).FirstOrDefault(Function(f) Not known.Contains(f))
                    Return fom IsNot Nothing AndAlso fom.PictureBox1.Controls.Count > 0
                End Function)
        Return fom
    End Function

    Public Sub WaitFor(done As Func(Of Boolean))
        Dim till As Date = Now.AddSeconds(20)
        Do Until done() OrElse Now > till
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    Public Function Box(fom As Form1, name As String) As TextBox
        Return CType(fom.Controls.Find(name, True)(0), TextBox)
    End Function

    ''' <summary>The 266 boxes in the slot order of a saved sheet.</summary>
    Public Function SlotBoxes() As String()
        Dim names As New List(Of String)
        Dim i As Integer
        For i = 1 To 13 : names.Add("TextBox" & i) : Next
        For i = 20 To 25 : names.Add("TextBox" & i) : Next
        For Each col As Integer In {30, 50, 70, 90, 110, 130, 150, 170}
            For i = 0 To 11 : names.Add("TextBox" & (col + i)) : Next
        Next
        For i = 190 To 196 : names.Add("TextBox" & i) : Next
        For col As Integer = 200 To 340 Step 20
            For i = 0 To 17 : names.Add("TextBox" & (col + i)) : Next
        Next
        Return names.ToArray()
    End Function

    Public Function SheetValues(fom As Form1) As String()
        Return SlotBoxes().Select(Function(n) Box(fom, n).Text).ToArray()
    End Function

    ''' <summary>
    ''' Clicks OK on each message box that the job shows, from a timer, and counts them.
    ''' </summary>
    Public Class MessageCloser
        Implements IDisposable
        Public Count As Integer
        Private WithEvents tmr As New Timer With {.Interval = 300, .Enabled = True}

        Private Sub tmr_Tick(sender As Object, e As EventArgs) Handles tmr.Tick
            For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToArray()
                f.Close()
                Count += 1
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            tmr.Dispose()
        End Sub
    End Class

End Module
