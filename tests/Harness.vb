Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Steps the tests share: a data folder of their own, a thread for the forms, message boxes that
''' are answered, and calls to the forms' own event handlers.
''' </summary>
Module Harness
    ''' <summary>The program's data folder: My Documents is the tests' temporary $HOME under Mono.</summary>
    Public ReadOnly DataFolder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "Bandwidth Usage Monitor")

    Public ReadOnly Property TodayKey As String
        Get
            Return Now.ToString("yyyyMMdd")
        End Get
    End Property

    ''' <summary>
    ''' My.Forms keeps one default instance of each form per thread, so each test runs on a new
    ''' thread, with new forms that are disposed when it ends.
    ''' </summary>
    Public Sub RunOnNewThread(body As Action)
        Dim failure As Exception = Nothing
        Dim worker As New Thread(Sub()
                                     Try
                                         body()
                                     Catch ex As Exception
                                         failure = ex
                                     Finally
                                         For Each form In Application.OpenForms.Cast(Of Form).ToList
                                             form.Dispose()
                                         Next
                                     End Try
                                 End Sub)
        worker.SetApartmentState(ApartmentState.STA)
        worker.Start()
        worker.Join()
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>Empties the data folder; the start then makes it anew.</summary>
    Public Sub EmptyDataFolder()
        If Directory.Exists(DataFolder) Then Directory.Delete(DataFolder, True)
    End Sub

    ''' <summary>Writes daily.xml with the given rows of day key, bytes in and bytes out.</summary>
    Public Sub WriteDaily(ParamArray rows As (Day As String, [In] As Double, Out As Double)())
        Directory.CreateDirectory(DataFolder)
        Dim data As New XElement("Data", From row In rows Select New XElement("item", New XElement("Day", row.Day), New XElement("in", row.In), New XElement("out", row.Out)))
        data.Save(Path.Combine(DataFolder, "daily.xml"))
    End Sub

    ''' <summary>Writes settings.xml in the order the program reads it by position.</summary>
    Public Sub WriteSettings(Optional network As String = "lo", Optional startup As String = "Unchecked", Optional displaybar As String = "Unchecked", Optional firstrun As String = "1", Optional dailylimit As String = "3", Optional monthlylimit As String = "10")
        Directory.CreateDirectory(DataFolder)
        Dim item As New XElement("item", New XElement("network_name", network), New XElement("startup", startup), New XElement("displaybar", displaybar),
                                 New XElement("displaybar_left", 100), New XElement("displaybar_top", 100), New XElement("firstrun", firstrun),
                                 New XElement("dailylimit", dailylimit), New XElement("monthlylimit", monthlylimit))
        Call New XElement("Data", item).Save(Path.Combine(DataFolder, "settings.xml"))
    End Sub

    Public Function ReadDaily() As List(Of (Day As String, [In] As String, Out As String))
        Return (From item In XElement.Load(Path.Combine(DataFolder, "daily.xml")).Elements("item")
                Select (item.Element("Day").Value, item.Element("in").Value, item.Element("out").Value)).ToList
    End Function

    Public Function Setting(name As String) As String
        Return XElement.Load(Path.Combine(DataFolder, "settings.xml")).Element("item").Element(name).Value
    End Function

    ''' <summary>
    ''' From now on, on this thread, the message boxes that open are answered with the given
    ''' buttons in turn, the last one for all the rest. Their texts are gathered in the returned list.
    ''' </summary>
    Public Function AnswerMessageBoxes(ParamArray answers As DialogResult()) As List(Of String)
        Dim texts As New List(Of String)
        Dim poll As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler poll.Tick, Sub()
                                  For Each box In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType.Name = "MessageBoxForm" AndAlso f.Visible).ToList
                                      box.DialogResult = answers(Math.Min(texts.Count, answers.Length - 1))
                                      texts.Add(box.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                                  Next
                              End Sub
        poll.Start()
        Return texts
    End Function

    ''' <summary>Calls a form's own private method: an event handler as its event would.</summary>
    Public Sub CallHandler(target As Object, name As String, Optional e As EventArgs = Nothing)
        Dim method = target.GetType.GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance)
        method.Invoke(target, If(method.GetParameters.Length = 0, Nothing, {target, If(e, EventArgs.Empty)}))
    End Sub

    ''' <summary>Mono's registry lacks the Run key that Windows always has: it is made in the tests' home.</summary>
    Public Function RunKey() As Microsoft.Win32.RegistryKey
        Return Microsoft.Win32.Registry.CurrentUser.CreateSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run")
    End Function
End Module
