Imports System.Collections.Concurrent
Imports System.Threading

''' <summary>
''' Runs test code on one thread, as the program runs its forms, so the default form instances
''' (Intro, Form2, ...) stay the same from test to test.
''' </summary>
Module Ui
    Private ReadOnly work As New BlockingCollection(Of Action)
    Private ReadOnly uithread As Thread = StartThread()

    Private Function StartThread() As Thread
        Dim t As New Thread(Sub()
                                For Each a In work.GetConsumingEnumerable()
                                    a()
                                Next
                            End Sub)
        t.IsBackground = True
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        Return t
    End Function

    Sub Run(ByVal action As Action)
        Dim failure As Exception = Nothing
        Dim done As New ManualResetEventSlim
        work.Add(Sub()
                     Try
                         action()
                     Catch ex As Exception
                         failure = ex
                     Finally
                         done.Set()
                     End Try
                 End Sub)
        done.Wait()
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    Function DataFile(ByVal name As String) As String
        Return Path.Combine(Path.GetDirectoryName(New Uri(GetType(Ui).Assembly.CodeBase).LocalPath), "Data", name)
    End Function

    ''' <summary>
    ''' Clicks a button that opens a file dialog, and answers the dialog with the path as a user
    ''' would: typed into its file name box and confirmed.
    ''' </summary>
    Sub ChooseFile(ByVal filepath As String, ByVal button As Button)
        Dim answer As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler answer.Tick, Sub()
                                    For Each dialog As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                        If dialog.GetType().Name <> "DialogForm" Or Not dialog.Visible Then Continue For
                                        answer.Stop()
                                        For Each c As Control In dialog.Controls
                                            If TypeOf c Is ComboBox AndAlso CType(c, ComboBox).DropDownStyle = ComboBoxStyle.DropDown Then c.Text = filepath
                                        Next
                                        For Each c As Control In dialog.Controls
                                            If TypeOf c Is Button AndAlso (c.Text = "Open" Or c.Text = "Save") Then CType(c, Button).PerformClick()
                                        Next
                                        Exit For
                                    Next
                                End Sub
        answer.Start()
        button.PerformClick()
        answer.Dispose()
    End Sub

    ''' <summary>
    ''' Shows the menu and loads home.gps and visitor.gps into it, as a user does.
    ''' </summary>
    Function LoadTeams() As GoalProSoccer.Intro
        Dim menu = GoalProSoccer.My.MyProject.Forms.Intro
        menu.Show()
        ChooseFile(DataFile("home.gps"), menu.Button1)
        ChooseFile(DataFile("visitor.gps"), menu.Button2)
        Return menu
    End Function

    ''' <summary>
    ''' Ends any match still open by its NEW MATCH button, loads home.gps and visitor.gps in the
    ''' menu, sets its starting options and lets setup change them, then advances to the game and
    ''' returns its Form2.
    ''' </summary>
    Function StartMatch(Optional ByVal setup As Action(Of GoalProSoccer.Intro) = Nothing) As GoalProSoccer.Form2
        For Each open In Application.OpenForms.OfType(Of GoalProSoccer.Form2)().ToArray()
            open.Button2.PerformClick()
        Next
        Dim menu = LoadTeams()
        ' The menu's own starting options, whatever an earlier test chose.
        menu.ComboBox1.SelectedIndex = 0
        menu.ComboBox2.SelectedIndex = 0
        menu.ComboBox3.SelectedIndex = 0
        menu.subs.SelectedIndex = 2
        menu.vcontrol.SelectedIndex = 0
        menu.hcontrol.SelectedIndex = 0
        menu.secondleg.Checked = False
        If setup IsNot Nothing Then setup(menu)
        menu.Button3.PerformClick()
        Return Application.OpenForms.OfType(Of GoalProSoccer.Form2)().Last()
    End Function

    ''' <summary>
    ''' Runs an action that may show message boxes, closes each one as a user would and returns
    ''' their texts, one a line.
    ''' </summary>
    Function Messages(ByVal action As Action) As String
        Dim seen As String = ""
        Dim answer As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler answer.Tick, Sub()
                                    For Each box As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                        If box.GetType().Name <> "MessageBoxForm" Or Not box.Visible Then Continue For
                                        seen &= box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box) & vbLf
                                        box.Close()
                                        Exit For
                                    Next
                                End Sub
        answer.Start()
        action()
        answer.Dispose()
        Return seen
    End Function
End Module
