''' <summary>
''' Drives Form1 through its own buttons. A timer answers the dialogs a click opens: a message box
''' is read and closed, a file dialog is given a path and confirmed.
''' </summary>
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for every test, so each test gets its own empty temporary
    ''' folder, and Dispose deletes that folder with everything in it.
    ''' </summary>
    Private ReadOnly dir As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())).FullName
    ''' <summary>
    ''' Holds the text of each message box that Answer closes, in the order they appeared, so tests
    ''' can check the last one or the whole list.
    ''' </summary>
    Private ReadOnly messages As New List(Of String)
    ''' <summary>
    ''' Holds the path that Answer types into the next file dialog; it stays Nothing when the click
    ''' should only open a message box.
    ''' </summary>
    Private answer_path As String

    ''' <summary>
    ''' The header row names the attributes a to d, and each object row holds one 0/1 value per
    ''' attribute; every row ends in \par, and an empty \par closes the table.
    ''' </summary>
    Private Const example As String = "{\rtf1\ansi G a b c d\par" & vbLf & "o1 1 1 0 0\par" & vbLf & "o2 1 1 1 0\par" & vbLf &
        "o3 0 1 1 1\par" & vbLf & "o4 1 0 0 1\par" & vbLf & "\par" & vbLf & "}"

    Public Sub Dispose() Implements IDisposable.Dispose
        ' ToList takes a copy first, because disposing a form removes it from OpenForms while the
        ' loop is still running over it.
        For Each form In Application.OpenForms.OfType(Of Form1)().ToList()
            form.Dispose()
        Next
        Directory.Delete(dir, True)
    End Sub

    Private Sub Click(button As Button, Optional file As String = Nothing)
        answer_path = file
        ' A WinForms timer ticks only while a message loop runs, and a modal dialog runs its own
        ' loop, so Tick fires while PerformClick is still blocked and can answer the dialog.
        ' Disposing the timer after the click keeps it from answering dialogs opened later.
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick, AddressOf Answer
            timer.Start()
            button.PerformClick()
        End Using
    End Sub

    Private Sub Answer(sender As Object, e As EventArgs)
        ' Only the first form that is not Form1 gets handled on each tick, because of Exit For; a
        ' second dialog is answered on a later tick, and with no dialog open the tick does
        ' nothing.
        For Each dialog As Form In Application.OpenForms
            If TypeOf dialog Is Form1 Then Continue For
            ' A form counts as a message box when its type has a private instance field named
            ' msgbox_text; that field's value is what gets recorded.
            Dim text = dialog.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            If text IsNot Nothing Then
                messages.Add(CStr(text.GetValue(dialog)))
                dialog.Close()
            Else
                ' Otherwise the form is taken to be a file dialog: the path goes into its editable
                ' combo box, and then its Open or Save button is pressed.
                Find(Of ComboBox)(dialog, Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = answer_path
                Find(Of Button)(dialog, Function(b) b.Text = "Open" OrElse b.Text = "Save").PerformClick()
            End If
            Exit For
        Next
    End Sub

    ''' <summary>
    ''' Searches the control tree depth first and returns the first control of type T that accept
    ''' approves, or Nothing if none does. If() runs only the branch it picks, so the search goes
    ''' down into a child only when the child itself is not a match.
    ''' </summary>
    Private Shared Function Find(Of T As Control)(parent As Control, accept As Func(Of T, Boolean)) As T
        For Each child As Control In parent.Controls
            Dim found = If(TypeOf child Is T AndAlso accept(DirectCast(child, T)), DirectCast(child, T), Find(child, accept))
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Each call overwrites table.rtf, opens a new Form1 and loads that file through Button1, whose
    ''' file dialog Answer fills in.
    ''' </summary>
    Private Function Loaded(Optional table As String = example) As Form1
        Dim table_file = Path.Combine(dir, "table.rtf")
        File.WriteAllText(table_file, table)
        Dim form As New Form1
        form.Show()
        Click(form.Button1, table_file)
        Return form
    End Function

    ''' <summary>
    ''' With the defaults, item 3 (o4) is marked negative before Button9 and then Button22 run.
    ''' </summary>
    Private Function Learned(Optional table As String = example, Optional negative As Integer = 3) As Form1
        Dim form = Loaded(table)
        form.CheckedListBox1.SetItemChecked(negative, True)
        Click(form.Button9)
        Click(form.Button22)
        Return form
    End Function

    <Fact>
    Public Sub StartOpensForm1()
        Dim opened As Form1 = Nothing
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick, Sub()
                                       ' The Form1 is saved before the first open form is closed,
                                       ' and closing that form ends Run.
                                       opened = Application.OpenForms.OfType(Of Form1)().FirstOrDefault()
                                       Application.OpenForms(0).Close()
                                   End Sub
            timer.Start()
            Call New Global.ralvilio.My.MyApplication().Run({})
        End Using
        Assert.NotNull(opened)
    End Sub

    <Fact>
    Public Sub LoadDataListsEveryObject()
        Dim form = Loaded()
        Assert.Equal({"o1", "o2", "o3", "o4"}, form.CheckedListBox1.Items.Cast(Of String)())
        Assert.Equal("data was successfully supplied .. check objects positivity please", messages.Last())
        Assert.True(form.Button9.Visible)
        ' Loading again must still give exactly four items, so a second load replaces the list
        ' rather than adding to it.
        form.TextBox4.Text = ""
        Click(form.Button1, Path.Combine(dir, "table.rtf"))
        Assert.Equal(4, form.CheckedListBox1.Items.Count)
    End Sub

    <Fact>
    Public Sub LoadDataRefusesTextThatIsNotRtf()
        Dim form = Loaded("G a b" & vbLf & "o1 1 0" & vbLf)
        Assert.Empty(form.CheckedListBox1.Items)
        Assert.Equal("only data can be imported from RTF text files format !!", messages.Last())
        Assert.False(form.Button9.Visible)
    End Sub

    <Fact>
    Public Sub SetConstantsShowsTheValues()
        Dim form As New Form1
        form.Show()
        form.TextBox4.Text = "2"
        form.TextBox5.Text = "3"
        ' The first press shows 2 and 3; with TextBox5 empty, the second press shows 0 for it.
        Click(form.Button3)
        form.TextBox5.Text = ""
        Click(form.Button3)
        Assert.Equal({"NEW ALPHA , BETA VALUES ARE : 1 , 0  NEW THETA-ALPHA , THETA-BETA VALUES ARE : 2 , 3",
                      "NEW ALPHA , BETA VALUES ARE : 1 , 0  NEW THETA-ALPHA , THETA-BETA VALUES ARE : 2 , 0"}, messages)
    End Sub

    <Fact>
    Public Sub SetObjectsMarksTheCheckedOnesNegative()
        Dim form = Loaded()
        Click(form.Button9)
        form.CheckedListBox1.SetItemChecked(3, True)
        Click(form.Button9)
        ' Skip(1) drops the load message. The first Button9 press has nothing checked, and the
        ' second has o4 checked.
        Assert.Equal({"NO NEGATIVE EXAMPLES WERE CHOOSEN !!!!", "NEGATIVE EXAMPLES CHOOSEN WERE: o4"}, messages.Skip(1))
        Assert.True(form.Button22.Visible)
    End Sub

    <Fact>
    Public Sub BordatListsTheValidAndSolidConcepts()
        Dim form = Learned()
        ' Once o4 is negative, the positives are o1 1100, o2 1110 and o3 0111, and attribute b is
        ' the only one all three share.
        Assert.Equal("PROPER FEATURES ARE: " & Environment.NewLine & ">>> [(o1 o2 o3),( b)]" & Environment.NewLine, form.TextBox3.Text)
        Assert.Equal("DONE.", form.Label6.Text)
        Assert.True(form.Button23.Visible)
        ' o1 is part of the name o10, yet (o10 o2 o1) is not within the stored (o10 o2).
        form = Learned(example.Replace("o1 1 1 0 0", "o10 1 1 0 0").Replace("o4 1 0 0 1", "o1 1 1 0 1"), 2)
        Assert.Equal("PROPER FEATURES ARE: " & Environment.NewLine & ">>> [(o10 o2),( a b)]" & Environment.NewLine &
                     Environment.NewLine & ">>> [(o10 o2 o1),( a b)]" & Environment.NewLine, form.TextBox3.Text)
    End Sub

    <Fact>
    Public Sub AskListsTheAttributes()
        Dim form = Learned()
        Click(form.Button23)
        Assert.Equal({"a", "b", "c", "d"}, form.CheckedListBox3.Items.Cast(Of String)())
        Assert.True(form.Button28.Visible)
    End Sub

    <Fact>
    Public Sub AskRefusesWithoutLearnedFeatures()
        Dim form = Loaded()
        ' Marking all four objects negative leaves no positive objects, so there is nothing to
        ' learn features from.
        For index = 0 To 3
            form.CheckedListBox1.SetItemChecked(index, True)
        Next
        Click(form.Button9)
        Click(form.Button22)
        Click(form.Button23)
        Assert.Equal("proper attributes are null cann,t proceed !!", messages.Last())
        Assert.False(form.Button28.Visible)
    End Sub

    <Fact>
    Public Sub WhatIsThisJudgesAgainstTheThresholds()
        Dim form = Learned()
        Click(form.Button23)
        Click(form.Button28)
        Assert.Equal("OBJECT DOESN,T BELONG TO TRAINED GROUP", messages.Last())
        ' A query with no attributes is rejected, while a query with a and b is unknown until
        ' TextBox4 is set to 0 and applied through Button3.
        form.CheckedListBox3.SetItemChecked(0, True)
        form.CheckedListBox3.SetItemChecked(1, True)
        Click(form.Button28)
        Assert.Equal("OBJECT IS UNKNOWN..SYSTEM SILENCE !", messages.Last())
        form.TextBox4.Text = "0"
        Click(form.Button3)
        Click(form.Button28)
        Assert.Equal("OBJECT BELONGS TO TRAINED GROUP", messages.Last())
    End Sub

    <Fact>
    Public Sub ExportedTableLoadsBack()
        Dim form = Loaded()
        ' The export is given the name out, and the file that loads back is out.RTF.
        Click(form.Button7, Path.Combine(dir, "out"))
        Assert.Equal("DONE", messages.Last())
        Click(form.Button1, Path.Combine(dir, "out.RTF"))
        Assert.Equal({"o1", "o2", "o3", "o4"}, form.CheckedListBox1.Items.Cast(Of String)())
    End Sub

    <Fact>
    Public Sub WindowButtonsMinimiseAndHideTheHint()
        Dim form As New Form1
        form.Show()
        Click(form.Button5)
        ' The pause and DoEvents let the pending messages from the click be handled before the
        ' window state is checked.
        Threading.Thread.Sleep(200)
        Application.DoEvents()
        Assert.Equal(FormWindowState.Minimized, form.WindowState)
        form.Label6.Visible = True
        ' Label6 has no PerformClick, so its protected OnClick is called through reflection to
        ' raise Click.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form.Label6, {EventArgs.Empty})
        Assert.False(form.Label6.Visible)
    End Sub

End Class
