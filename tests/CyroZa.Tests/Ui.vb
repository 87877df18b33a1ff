Imports System.Runtime.ExceptionServices
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program once, as its Sub Main does (My.MyApplication), on a thread of its own, and
''' runs each test's steps on that thread, where My.Forms' default Main lives.
''' </summary>
Friend Module Ui
    Private TheMain As Main
    Private DialogFailure As Exception
    Private ReadOnly Waiting As New List(Of System.Windows.Forms.Timer)

    Friend Function Program() As Main
        If TheMain Is Nothing Then
            Dim uiThread As New Thread(Sub() Call New Global.CyroZa.My.MyApplication().Run(New String() {}))
            uiThread.SetApartmentState(ApartmentState.STA)
            uiThread.IsBackground = True
            uiThread.Start()
            For i As Integer = 1 To 600
                TheMain = Application.OpenForms.OfType(Of Main)().FirstOrDefault()
                If TheMain IsNot Nothing AndAlso TheMain.IsHandleCreated Then Exit For
                Thread.Sleep(100)
            Next
        End If
        Return TheMain
    End Function

    ''' <summary>Runs the steps on the program's thread with an empty fight, and passes on what they throw.</summary>
    Friend Sub Run(steps As Action(Of Main))
        Dim main As Main = Program()
        Dim failure As Exception = Nothing
        Dim done As IAsyncResult = main.BeginInvoke(CType(
            Sub()
                Try
                    Combatants = New Collection
                    main.CurrentInitiative = 0
                    main.HighestInitiative = 0
                    main.Rounds = 0
                    main.Enabled = True
                    main.TabControl1.SelectedTab = main.TabPage1
                    main.lst_Characters.Items.Clear()
                    main.refreshlist()
                    steps(main)
                    If Waiting.Any() Then Throw New InvalidOperationException("A form the test waited for was not shown.")
                Catch ex As Exception
                    failure = ex
                Finally
                    Waiting.ForEach(Sub(t) t.Dispose())
                    Waiting.Clear()
                End Try
            End Sub, MethodInvoker))
        If Not done.AsyncWaitHandle.WaitOne(60000) Then Throw New TimeoutException("The program did not answer.")
        If failure Is Nothing Then failure = DialogFailure
        DialogFailure = Nothing
        If failure IsNot Nothing Then ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>
    ''' Once a form that fits is shown, hands it to handle; a form still open afterwards is closed,
    ''' so no test waits on a person.
    ''' </summary>
    Friend Sub WhenShown(fits As Func(Of Form, Boolean), handle As Action(Of Form))
        Dim timer As New System.Windows.Forms.Timer With {.Interval = 20}
        AddHandler timer.Tick,
            Sub()
                Dim shown As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Visible AndAlso fits(f))
                If shown Is Nothing Then Return
                timer.Dispose()
                Waiting.Remove(timer)
                Try
                    handle(shown)
                Catch ex As Exception
                    DialogFailure = ex
                Finally
                    If shown.Visible Then shown.Close()
                End Try
            End Sub
        Waiting.Add(timer)
        timer.Start()
    End Sub

    Friend Sub WhenShown(Of T As Form)(handle As Action(Of T))
        WhenShown(Function(f) TypeOf f Is T, Sub(f) handle(CType(f, T)))
    End Sub

    ''' <summary>Once a message box is shown, hands its text to handle and closes it.</summary>
    Friend Sub WhenMessage(handle As Action(Of String))
        WhenShown(Function(f) f.GetType().Name = "MessageBoxForm",
                  Sub(f)
                      Dim texts = f.GetType().GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                          Where(Function(field) field.FieldType Is GetType(String)).Select(Function(field) CStr(field.GetValue(f)))
                      handle(String.Join(vbLf, texts))
                  End Sub)
    End Sub

    ''' <summary>Once a file dialog is shown, chooses path in it.</summary>
    Friend Sub WhenFileDialog(path As String)
        WhenShown(Function(f) f.GetType().Name = "DialogForm",
                  Sub(f)
                      f.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = path
                      CType(f.AcceptButton, Button).PerformClick()
                  End Sub)
    End Sub

    ''' <summary>Presses "Add combatant", fills the Adder it opens and presses Add.</summary>
    Friend Sub AddThroughAdder(main As Main, name As String, maxHP As Integer, init As Integer, Optional fill As Action(Of Adder) = Nothing)
        WhenShown(Of Adder)(Sub(adder)
                                adder.txt_Name.Text = name
                                adder.nup_hpmax.Value = maxHP
                                adder.nup_init.Value = init
                                If fill IsNot Nothing Then fill(adder)
                                adder.btn_Add.PerformClick()
                            End Sub)
        main.btn_Add.PerformClick()
    End Sub

    ''' <summary>Once the ValueModifier is shown, puts value in its box and hands it to accept.</summary>
    Friend Sub Answer(value As Integer, accept As Action(Of ValueModifier))
        WhenShown(Of ValueModifier)(Sub(v)
                                        v.nup_value.Value = value
                                        accept(v)
                                    End Sub)
    End Sub

    Friend Function Names(list As ListView) As String()
        Return list.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToArray()
    End Function

    Friend Function Row(main As Main, name As String) As ListViewItem
        Return main.lst_Combatants.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = name)
    End Function

    Friend Function Highlighted(main As Main) As String()
        Return main.lst_Combatants.Items.Cast(Of ListViewItem)().Where(Function(i) i.BackColor = Color.LightBlue).Select(Function(i) i.Text).OrderBy(Function(n) n).ToArray()
    End Function

    ''' <summary>Writes a PCG file of the given lines, each ended by a line feed.</summary>
    Friend Function PcgFile(ParamArray lines As String()) As String
        Dim path As String = IO.Path.GetTempFileName()
        IO.File.WriteAllText(path, String.Join(vbLf, lines) & vbLf)
        Return path
    End Function

    ''' <summary>An elf fighter 3 / rogue 2: Dex 14, Con 14 and Wis 9 before the elf's changes.</summary>
    Friend Function KaraPcg() As String
        Return PcgFile("CHARACTERNAME:Kara", "RACE:Elf", "STAT:DEX|SCORE:14", "STAT:CON|SCORE:14", "STAT:WIS|SCORE:9",
                       "CLASS:Fighter|LEVEL:3", "CLASS:Rogue|LEVEL:2",
                       "CLASSABILITIESLEVEL:Fighter=1|HITPOINTS:10", "CLASSABILITIESLEVEL:Rogue=1|HITPOINTS:4",
                       "SKILL:Spot|RANKS:5.0", "SKILL:Listen|RANKS:2.0", "EQUIPNAME:Chain Shirt")
    End Function
End Module
