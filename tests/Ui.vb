Imports System.Reflection
Imports System.Threading

''' <summary>
''' Runs the tests on one shared UI thread and answers the modal windows that the program opens.
''' </summary>
Module Ui

    Private ReadOnly work As New Concurrent.BlockingCollection(Of Action)
    Private uiThread As Thread

    ''' <summary>
    ''' Runs a test on the one UI thread that all tests share, as the program's own. The settings are
    ''' cleared first (the runner gives the tests a HOME of their own), the form-loaded flag is put
    ''' back as a new process has it, and afterwards the default forms (My.Forms) are let go, so that
    ''' the next test gets them anew.
    ''' </summary>
    Sub Run(body As Action)
        FunctionModule.FormloadCompleted = False
        Try
            DeleteSetting(FunctionModule.MyAppname)
        Catch ex As ArgumentException
        End Try
        If uiThread Is Nothing Then
            uiThread = New Thread(Sub()
                                      ' As under Application.Run, the worker's events come back to this thread.
                                      SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
                                      For Each item In work.GetConsumingEnumerable()
                                          item()
                                      Next
                                  End Sub)
            uiThread.IsBackground = True
            uiThread.SetApartmentState(ApartmentState.STA)
            uiThread.Start()
        End If
        Dim failure As Exception = Nothing
        Dim finished As New ManualResetEventSlim()
        work.Add(Sub()
                     Try
                         body()
                     Catch ex As Exception
                         failure = ex
                     Finally
                         For Each form In GetType(Zipsizer.My.MyProject.MyForms).GetProperties()
                             form.SetValue(Zipsizer.My.MyProject.Forms, Nothing)
                         Next
                         finished.Set()
                     End Try
                 End Sub)
        Assert.True(finished.Wait(120000), "the test timed out")
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>
    ''' Runs a step while a timer hands each modal window that it opens to reply, with its text (a
    ''' message box's message, else the caption); reply returns the result that closes it, or None to
    ''' leave it to reply. Returns the texts in the order shown.
    ''' </summary>
    Function Answering(stepToRun As Action, reply As Func(Of Form, String, DialogResult)) As List(Of String)
        Dim shown As New List(Of String)
        Dim handled As New List(Of Form)
        Dim timer As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   handled.RemoveAll(Function(f) Not f.Visible)
                                   For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                       If f.Modal AndAlso f.Visible AndAlso Not handled.Contains(f) Then
                                           handled.Add(f)
                                           Dim field = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                           Dim text As String = If(field Is Nothing, f.Text, CStr(field.GetValue(f)))
                                           shown.Add(text)
                                           Dim result = reply(f, text)
                                           If result <> DialogResult.None Then f.DialogResult = result
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Try
            stepToRun()
        Finally
            timer.Dispose()
        End Try
        Return shown
    End Function

    Function Answering(stepToRun As Action, result As DialogResult) As List(Of String)
        Return Answering(stepToRun, Function(f, text) result)
    End Function

    ''' <summary>
    ''' Shows the program's main form from My.Forms, as the program does; its Load handler runs.
    ''' </summary>
    Function ShowFormM() As FormM
        Dim f As FormM = Zipsizer.My.MyProject.Forms.FormM
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>
    ''' Clicks Start Process and waits for the run to end; the messages are answered by reply (by
    ''' default No, so the output folder is not opened). duringRun is called once on the first file.
    ''' </summary>
    Function StartProcess(f As FormM, Optional reply As Func(Of Form, String, DialogResult) = Nothing, Optional duringRun As Action = Nothing) As List(Of String)
        Return Answering(Sub()
                             f.BtnProcess.PerformClick()
                             Dim until = Now.AddSeconds(60)
                             Do While f.BtnCancel.Enabled AndAlso Now < until
                                 Application.DoEvents()
                                 If duringRun IsNot Nothing AndAlso Val(f.LblProcessFilesCount.Text) >= 1 Then duringRun() : duringRun = Nothing
                                 Threading.Thread.Sleep(5)
                             Loop
                         End Sub, If(reply, Function(w, text) DialogResult.No))
    End Function

    ''' <summary>
    ''' Leaves the settings as a first start saves them (through the program's own intialload), then
    ''' dates the trial's start and its last reminder back by the given days.
    ''' </summary>
    Sub TrialBegun(installedDaysAgo As Integer, checkedDaysAgo As Integer)
        Licencing.intialload()
        SaveSetting(MyAppname, "Class", "InstDate", Today.AddDays(-installedDaysAgo))
        SaveSetting(MyAppname, "Class", "ChkDate", Today.AddDays(-checkedDaysAgo))
    End Sub

    Function NewFolder() As String
        Dim folder = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    ''' <summary>
    ''' Saves a w x h image of one colour in the format its extension names. A JPEG may carry
    ''' ASCII photo properties (tag number, text) in an Exif segment.
    ''' </summary>
    Function MakeImage(name As String, w As Integer, h As Integer, Optional colour As Color = Nothing, Optional tags As Dictionary(Of Integer, String) = Nothing) As String
        Directory.CreateDirectory(Path.GetDirectoryName(name))
        Using b As New Bitmap(w, h)
            Using g = Graphics.FromImage(b)
                g.Clear(If(colour.IsEmpty, Color.SteelBlue, colour))
            End Using
            Dim formats As New Dictionary(Of String, Imaging.ImageFormat) From {{".jpg", Imaging.ImageFormat.Jpeg}, {".bmp", Imaging.ImageFormat.Bmp}, {".gif", Imaging.ImageFormat.Gif}, {".tif", Imaging.ImageFormat.Tiff}}
            Dim ext = Path.GetExtension(name).ToLower
            b.Save(name, If(formats.ContainsKey(ext), formats(ext), Imaging.ImageFormat.Png))
        End Using
        If tags IsNot Nothing Then
            Dim tiff As New MemoryStream, w2 As New BinaryWriter(tiff)
            Dim values As New MemoryStream
            Dim dataAt = 8 + 2 + tags.Count * 12 + 4
            w2.Write(Text.Encoding.ASCII.GetBytes("II*" & Chr(0))) : w2.Write(8) : w2.Write(CShort(tags.Count))
            For Each tag In tags
                Dim v = Text.Encoding.ASCII.GetBytes(tag.Value & Chr(0))
                w2.Write(CShort(tag.Key)) : w2.Write(CShort(2)) : w2.Write(v.Length) : w2.Write(CInt(dataAt + values.Length))
                values.Write(v, 0, v.Length)
            Next
            w2.Write(0) : w2.Write(values.ToArray())
            Dim jpg = File.ReadAllBytes(name), seg = tiff.ToArray(), size = seg.Length + 8
            Dim head As Byte() = {&HFF, &HE1, CByte(size >> 8), CByte(size And 255), AscW("E"c), AscW("x"c), AscW("i"c), AscW("f"c), 0, 0}
            File.WriteAllBytes(name, jpg.Take(2).Concat(head).Concat(seg).Concat(jpg.Skip(2)).ToArray())
        End If
        Return name
    End Function

    Function SizeOf(file As String) As Size
        Using img = Image.FromFile(file)
            Return img.Size
        End Using
    End Function

    ''' <summary>
    ''' Counts the pixels of an image (a file, or a bitmap), within area when one is given, that match.
    ''' </summary>
    Function CountPixels(file As String, match As Func(Of Color, Boolean), Optional area As Rectangle = Nothing) As Integer
        Using b As New Bitmap(file)
            Return CountPixels(b, match, area)
        End Using
    End Function

    Function CountPixels(b As Bitmap, match As Func(Of Color, Boolean), Optional area As Rectangle = Nothing) As Integer
        If area.IsEmpty Then area = New Rectangle(Point.Empty, b.Size)
        Dim n = 0
        For x = area.Left To area.Right - 1
            For y = area.Top To area.Bottom - 1
                If match(b.GetPixel(x, y)) Then n += 1
            Next
        Next
        Return n
    End Function

    Function IsRed(c As Color) As Boolean
        Return c.R > 150 AndAlso c.G < 100 AndAlso c.B < 100
    End Function

    ''' <summary>
    ''' What a control shows on the screen, with what the program drew on it directly.
    ''' </summary>
    Function OnScreen(control As Control) As Bitmap
        Application.DoEvents()
        Dim shot As New Bitmap(control.Width, control.Height)
        Using g = Graphics.FromImage(shot)
            g.CopyFromScreen(control.PointToScreen(Point.Empty), Point.Empty, control.Size)
        End Using
        Return shot
    End Function

    ''' <summary>
    ''' Raises a control's event as Windows Forms does, through its protected On... method.
    ''' </summary>
    Sub Raise(control As Control, method As String, args As EventArgs)
        control.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {args.GetType()}, Nothing).Invoke(control, {args})
    End Sub

    ''' <summary>
    ''' Types text into a combo box's edit field, as a person does: the item chosen in its list stays.
    ''' </summary>
    Sub Type(box As ComboBox, text As String)
        CType(GetType(ComboBox).GetField("textbox_ctrl", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box), Control).Text = text
    End Sub

    ''' <summary>
    ''' Answers a file dialog of the program as a person would: types the files' names into it and
    ''' clicks its Open button. Call it before the dialog opens: the dialog then opens in an empty
    ''' folder, since Mono's dialog can hang when Open is clicked while it still makes the
    ''' thumbnails of the pictures in the folder that it shows.
    ''' </summary>
    Function Choose(dialog As FileDialog, ParamArray files() As String) As Func(Of Form, String, DialogResult)
        dialog.FileName = Path.Combine(NewFolder(), "none")
        Return Function(w, text)
                   Dim part = Function(name As String) GetType(FileDialog).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialog)
                   CType(part("fileNameComboBox"), ComboBox).Text = String.Join(" ", files.Select(Function(p) """" & p & """"))
                   CType(part("openSaveButton"), Button).PerformClick()
                   Return DialogResult.None
               End Function
    End Function

End Module
