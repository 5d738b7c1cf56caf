''' <summary>
''' Runs every test on one thread, as the program runs on its own (the forms' default instances
''' belong to the thread that makes them), with Main_Form shown as MyApplication shows it; and
''' does what a user does: answers dialogs, types into cells, clicks them.
''' </summary>
Public Module UI
    Private ReadOnly Work As New System.Collections.Concurrent.BlockingCollection(Of Action)
    Private ReadOnly Worker As Threading.Thread = Start_Worker()

    Private Function Start_Worker() As Threading.Thread
        Dim thread As New Threading.Thread(Sub()
                                               For Each item In Work.GetConsumingEnumerable()
                                                   item()
                                               Next
                                           End Sub) With {.IsBackground = True}
        thread.SetApartmentState(Threading.ApartmentState.STA)
        thread.Start()
        Return thread
    End Function

    Public Sub Run(ByVal test As Action)
        Dim failure As Exception = Nothing
        Dim done As New Threading.ManualResetEventSlim
        Work.Add(Sub()
                     Try
                         If Not Main.Visible Then Main.Show()
                         test()
                     Catch ex As Exception
                         failure = ex
                     End Try
                     done.Set()
                 End Sub)
        done.Wait()
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    Friend Function Forms() As Global.WindowsApplication1.My.MyProject.MyForms
        Return Global.WindowsApplication1.My.MyProject.Forms
    End Function

    Public ReadOnly Property Main As Main_Form
        Get
            Return Forms.Main_Form
        End Get
    End Property

    ''' <summary>The dialogs that the last Answer answered, in turn.</summary>
    Public ReadOnly Answered As New List(Of Form)

    ''' <summary>
    ''' Answers the next modal dialogs, one answer each, from inside their own loops: an answer is
    ''' the text of the button to click, after "|" a file name to type into a file dialog first.
    ''' </summary>
    Public Sub Answer(ByVal ParamArray answers() As String)
        Answered.Clear()
        Dim pending As New Queue(Of String)(answers)
        Dim last As Form = Nothing, waiting As Form = Nothing, seen As DateTime
        Dim ticker As New Timer With {.Interval = 100}
        AddHandler ticker.Tick, Sub()
                                    Dim dialog = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal)
                                    If dialog Is Nothing OrElse dialog Is last Then Return
                                    ' As a user does, answer once the dialog has been open a second: a file
                                    ' dialog clicked while it still lists its folder stops.
                                    If dialog IsNot waiting Then waiting = dialog : seen = DateTime.Now
                                    If DateTime.Now < seen.AddSeconds(1) Then Return
                                    last = dialog
                                    Answered.Add(dialog)
                                    Dim parts = pending.Dequeue().Split("|"c)
                                    Dim found As New List(Of Control)
                                    Dim look As Action(Of Control) = Sub(parent)
                                                                         For Each child As Control In parent.Controls
                                                                             found.Add(child) : look(child)
                                                                         Next
                                                                     End Sub
                                    look(dialog)
                                    ' The file name box is the upper of the file dialog's two plain combo boxes.
                                    If parts.Length > 1 Then found.Where(Function(c) c.GetType Is GetType(ComboBox)).OrderBy(Function(c) c.Top).First().Text = parts(1)
                                    If pending.Count = 0 Then ticker.Dispose()
                                    found.OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = parts(0)).PerformClick()
                                End Sub
        ticker.Start()
    End Sub

    ''' <summary>The text of a message box that Answer answered.</summary>
    Public Function Message(ByVal box As Form) As String
        Return box.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box)
    End Function

    ''' <summary>Lets the forms handle what is waiting, for about the given time.</summary>
    Public Sub Pump(Optional ByVal milliseconds As Integer = 200)
        Dim until = DateTime.Now.AddMilliseconds(milliseconds)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop While DateTime.Now < until
    End Sub

    Public Function Data_File(ByVal name As String) As String
        Return IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, name)
    End Function

    Public ReadOnly Stubs As String = IO.Path.GetFullPath(Data_File("../../../../stubs"))

    ''' <summary>Opens a data file through Main_Form's Open File.</summary>
    Public Sub Open_Data(Optional ByVal path As String = Nothing)
        Answer("Open|" & If(path, Data_File("Sample_Data.txt")))
        Main.Open_Button.PerformClick()
    End Sub

    ''' <summary>Types text into a grid cell as a user does: begin the edit, type, leave the cell.</summary>
    Public Sub Edit(ByVal grid As DataGridView, ByVal column As Integer, ByVal row As Integer, ByVal text As String)
        grid.CurrentCell = grid(column, row)
        grid.BeginEdit(True)
        grid.EditingControl.Text = text
        grid.EndEdit()
    End Sub

    ''' <summary>Clicks the middle of a grid cell with the left mouse button.</summary>
    Public Sub Click_Cell(ByVal grid As DataGridView, ByVal column As Integer, ByVal row As Integer)
        Dim bounds = grid.GetCellDisplayRectangle(column, row, False)
        Dim click As New MouseEventArgs(MouseButtons.Left, 1, bounds.X + bounds.Width \ 2, bounds.Y + bounds.Height \ 2, 0)
        For Each name In {"OnMouseDown", "OnMouseUp", "OnMouseClick"}
            GetType(DataGridView).GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, {click})
        Next
    End Sub

    ''' <summary>
    ''' Clicks a Print button and waits for the stand-in printer's PDF of it; returns the PDF's
    ''' page width and height.
    ''' </summary>
    Public Function Print_To_PDF(ByVal print As Button) As Double()
        Dim folder = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "PDF")
        IO.Directory.CreateDirectory(folder)
        Dim before = IO.Directory.GetFiles(folder)
        ' The screen is captured from the display, so all of it must be on the display.
        print.FindForm().Location = Point.Empty
        Pump()
        print.PerformClick()
        For wait = 1 To 300
            Pump(100)
            Dim made = IO.Directory.GetFiles(folder).Except(before).FirstOrDefault()
            Dim pdf = If(made Is Nothing, "", IO.File.ReadAllText(made, Text.Encoding.GetEncoding("ISO-8859-1")))
            If pdf.Contains("%%EOF") Then
                Assert.Contains("/Subtype/Image", pdf)
                Dim box = Text.RegularExpressions.Regex.Match(pdf, "/MediaBox\s*\[\s*0 0 ([\d.]+) ([\d.]+)")
                Return {CDbl(box.Groups(1).Value), CDbl(box.Groups(2).Value)}
            End If
        Next
        Throw New TimeoutException("No PDF came from the printer.")
    End Function
End Module
