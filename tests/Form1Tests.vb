' DRIVES FORM1 AS A PERSON WOULD, ON MONO'S REAL REGISTRY. EACH TEST SEEDS THE ACCOUNTS IT NEEDS AND
' REMOVES THEM AFTER; A TIMER ANSWERS EVERY MESSAGE BOX AND THE FILE DIALOG, AS A PERSON WOULD.
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' THE CONSTRUCTOR AND DISPOSE DELETE THIS WHOLE TREE, SO EACH TEST STARTS WITH NO CLIENT KEY
    ''' AT ALL, AND ONLY SEED BRINGS IT BACK.
    ''' </summary>
    Const Mail As String = "Software\Microsoft\Windows Live Mail"
    ''' <summary>
    ''' ENDS IN A BACKSLASH SO AN ACCOUNT NAME JOINS STRAIGHT ON, AS ACCOUNTS &amp; "FIRST" &amp;
    ''' "\JUNK MAIL\...".
    ''' </summary>
    Const Accounts As String = Mail & "\PerPassportSettings\"
    ' WHERE STUBS/INSTALL PUTS THE REGEDIT STAND-IN, AND C:\WINDOWS\REGEDIT.EXE LEADS UNDER MONO.
    Const RegEdit As String = "/windows/regedit.exe"
    ''' <summary>
    ''' THE CONSTRUCTOR MAKES THIS EMPTY FOLDER FOR EVERY TEST, AND THE TWO BACKUP TESTS DELETE IT
    ''' TO WATCH A START MAKE IT AGAIN.
    ''' </summary>
    ReadOnly DefaultFolder As String = IO.Path.Combine(Application.StartupPath, "Default")
    ReadOnly Messages As New List(Of String)
    ''' <summary>
    ''' TICKS RUN ON THE UI THREAD EVEN WHILE A MODAL BOX RUNS ITS OWN MESSAGE LOOP, WHICH IS WHAT
    ''' LETS ANSWER CLOSE IT.
    ''' </summary>
    ReadOnly Answerer As New Timer With {.Interval = 50}
    Private Form As Form1
    Private ImportFile As String

    ''' <summary>
    ''' XUNIT MAKES A NEW INSTANCE FOR EACH TEST AND DISPOSES IT AFTER, SO THIS SETUP AND DISPOSE
    ''' FRAME EVERY TEST.
    ''' </summary>
    Sub New()
        ' WITH FALSE, A MISSING KEY IS NO ERROR.
        Registry.CurrentUser.DeleteSubKeyTree(Mail, False)
        IO.Directory.CreateDirectory(DefaultFolder)
        AddHandler Answerer.Tick, AddressOf Answer
    End Sub

    Sub Dispose() Implements IDisposable.Dispose
        Answerer.Dispose()
        ' THE TIMER GOES FIRST SO NO TICK REACHES A FORM BEING TORN DOWN.
        If Form IsNot Nothing Then Form.Dispose()
        Registry.CurrentUser.DeleteSubKeyTree(Mail, False)
        If IO.Directory.Exists(DefaultFolder) Then IO.Directory.Delete(DefaultFolder, True)
        ' FILE.DELETE DOES NOTHING WHEN THE FILE ISN'T THERE.
        IO.File.Delete("Exported.txt")
    End Sub

    ' EVERY ACCOUNT GETS THE SAME LIST, SO WHICHEVER ONE THE LOAD DROPS, THE OTHERS SHOW IT.
    Sub Seed(ParamArray addresses() As String)
        For Each account In {"first", "second", "third"}
            For i = 0 To addresses.Length - 1
                ' ENTRY NAMES ARE THE INDEX IN EIGHT DIGITS, SO I = 2 GIVES "00000002"; A REPEATED
                ' ADDRESS STILL GETS ITS OWN ENTRY.
                Dim entry = Registry.CurrentUser.CreateSubKey(Accounts & account & "\Junk Mail\Block Senders List\" & i.ToString("00000000"))
                entry.SetValue("Exception", addresses(i))
                ' AN INTEGER, SO IT IS STORED AS A DWORD.
                entry.SetValue("Flags", 1)
                ' REGEDIT, A PROCESS OF ITS OWN, READS WHAT IS ON DISK.
                entry.Flush()
                entry.Close()
            Next
        Next
    End Sub

    Function Open() As Form1
        ' STARTED BEFORE THE FORM IS MADE, SINCE LOADING CAN ALREADY SHOW A BOX, AS THE TEST
        ' WITHOUT THE CLIENT KEY EXPECTS.
        Answerer.Start()
        ' KEPT IN THE FIELD SO ANSWER SKIPS IT AND DISPOSE CLOSES IT.
        Form = New Form1()
        Form.Show()
        Return Form
    End Function

    Sub Answer()
        ' TOLIST TAKES A COPY FIRST, BECAUSE CLICKING A BUTTON CLOSES THE DIALOG AND CHANGES
        ' OPENFORMS.
        For Each dialog In Application.OpenForms.Cast(Of Form)().Where(Function(f) f IsNot Form).ToList()
            ' A FORM WITH THIS PRIVATE FIELD IS TAKEN AS A MESSAGE BOX AND ITS TEXT RECORDED; ANY
            ' OTHER, WHEN A FILE IS SET, AS THE FILE DIALOG.
            Dim text = dialog.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            If text IsNot Nothing Then
                Messages.Add(CStr(text.GetValue(dialog)))
            ElseIf ImportFile IsNot Nothing Then
                ' THE ONE EDITABLE COMBO IS THE FILE NAME BOX.
                dialog.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = ImportFile
            End If
            ' FIRST THROWS IF THE DIALOG HAS NEITHER BUTTON.
            dialog.Controls.OfType(Of Button)().First(Function(b) b.Text = "OK" OrElse b.Text = "Open").PerformClick()
        Next
    End Sub

    ' RAISES A CONTROL'S EVENT AS ITS WINDOW DOES FOR A KEY OR A MOUSE ACTION.
    Shared Sub Raise(control As Control, method As String, e As EventArgs)
        ' THE PROTECTED ON-METHOD IS FOUND BY NAME AND CALLED, SO RAISE(BOX, "ONKEYDOWN", NEW
        ' KEYEVENTARGS(KEYS.ENTER)) FIRES BOX'S KEYDOWN HANDLERS.
        GetType(Control).GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(control, {e})
    End Sub

    Shared Function Listed(list As ListBox) As String()
        Return list.Items.Cast(Of String)().ToArray()
    End Function

    Function BlockSendersList(account As String) As RegistryKey
        ' NOTHING WHEN THE ACCOUNT HAS NO LIST.
        Return Registry.CurrentUser.OpenSubKey(Accounts & account & "\Junk Mail\Block Senders List")
    End Function

    Function Exceptions(account As String) As String()
        Dim list = BlockSendersList(account)
        ' ZERO-PADDED NAMES SORT AS THEIR NUMBERS DO, SO "00000000" COMES BEFORE "00000001" AND
        ' THE RESULT KEEPS ENTRY ORDER.
        Return list.GetSubKeyNames().OrderBy(Function(n) n).Select(Function(n) CStr(list.OpenSubKey(n).GetValue("Exception"))).ToArray()
    End Function

    ' REGEDIT RUNS ON ITS OWN, SO ITS FILE IS WAITED FOR.
    Function Exported(account As String, address As String) As Boolean
        Dim file = IO.Path.Combine(DefaultFolder, account & ".reg")
        ' POLLS EVERY 100 MS FOR UP TO TEN SECONDS; THE ADDRESS IS LOOKED FOR IN QUOTES, AS .REG
        ' FILES WRITE STRING VALUES.
        Dim until = Now.AddSeconds(10)
        Do Until Now > until
            If IO.File.Exists(file) AndAlso IO.File.ReadAllText(file).Contains(Chr(34) & address & Chr(34)) Then Return True
            Threading.Thread.Sleep(100)
        Loop
        Return False
    End Function

    <Fact>
    Sub StartListsTheAccountsAddressesSortedOnce()
        ' ZED IS SEEDED TWICE BUT EXPECTED ONCE; TWO OF THE THREE ACCOUNTS ARE EXPECTED IN
        ' LISTBOX5.
        Seed("zed@spam.example", "ann@spam.example", "zed@spam.example")
        Dim f = Open()
        Assert.Equal({"ann@spam.example", "zed@spam.example"}, Listed(f.ListBox2))
        Assert.Equal("  Total Blocked Senders Found: 2", f.Label1.Text)
        Assert.Equal(2, f.ListBox5.Items.Count)
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Sub StartWithoutTheMailClientsKeySaysSo()
        Dim f = Open()
        ' SINGLE ALSO FAILS IF MORE THAN ONE BOX CAME UP.
        Assert.Contains("you may not have Windows Live Mail installed", Messages.Single())
        Assert.Empty(f.ListBox2.Items)
    End Sub

    <Fact>
    Sub AddDropsALeadingAtAndRepeatsWithTheButtonOrEnter()
        Seed("ann@spam.example")
        Dim f = Open()
        ' THE LEADING @ IS EXPECTED DROPPED, AND ANN, ADDED AGAIN BY ENTER AND THE BUTTON, STAYS
        ' AT ONE ENTRY.
        f.TextBox1.Text = "@carl@spam.example"
        f.Button7.PerformClick()
        f.TextBox1.Text = "@dan@spam.example"
        Raise(f.TextBox1, "OnKeyDown", New KeyEventArgs(Keys.Enter))
        f.TextBox1.Text = "ann@spam.example"
        Raise(f.TextBox1, "OnKeyDown", New KeyEventArgs(Keys.Enter))
        f.Button7.PerformClick()
        Assert.Equal({"ann@spam.example", "carl@spam.example", "dan@spam.example"}, Listed(f.ListBox2))
        Assert.Equal("  Total Blocked Senders Found: 3", f.Label1.Text)
    End Sub

    <Fact>
    Sub SaveReplacesTheSelectedEntry()
        Seed("ann@spam.example", "carl@spam.example", "zed@spam.example")
        Dim f = Open()
        f.ListBox2.SelectedItem = "carl@spam.example"
        ' SELECTING AN ENTRY IS EXPECTED TO PUT IT IN TEXTBOX1, WHICH IS EDITED IN PLACE.
        f.TextBox1.Text = f.TextBox1.Text.Replace("carl", "karl")
        f.Button8.PerformClick()
        Assert.Equal({"ann@spam.example", "karl@spam.example", "zed@spam.example"}, Listed(f.ListBox2))
    End Sub

    <Fact>
    Sub RemoveTakesTheSelectedEntriesAndDoubleClickOne()
        Seed("a@spam.example", "b@spam.example", "c@spam.example", "d@spam.example")
        Dim f = Open()
        ' INDEXES 0 AND 2 (A AND C) GO, LEAVING B AND D; THEN INDEX 1, D, IS DOUBLE-CLICKED AWAY.
        f.ListBox2.SetSelected(0, True)
        f.ListBox2.SetSelected(2, True)
        f.Button1.PerformClick()
        Assert.Equal({"b@spam.example", "d@spam.example"}, Listed(f.ListBox2))
        Assert.Equal("  Total Blocked Senders Found: 2", f.Label1.Text)
        f.ListBox2.SetSelected(1, True)
        Raise(f.ListBox2, "OnDoubleClick", EventArgs.Empty)
        Assert.Equal({"b@spam.example"}, Listed(f.ListBox2))
        Assert.Equal("  Total Blocked Senders Found: 1", f.Label1.Text)
    End Sub

    <Fact>
    Sub ExportAppendsTheListToExportedTxt()
        ' THE OLD LINE SURVIVING SHOWS THE EXPORT APPENDS RATHER THAN OVERWRITES.
        IO.File.WriteAllText("Exported.txt", "old@spam.example" & Environment.NewLine)
        Seed("ann@spam.example", "zed@spam.example")
        Open().Button5.PerformClick()
        Assert.Equal({"old@spam.example", "ann@spam.example", "zed@spam.example"}, IO.File.ReadAllLines("Exported.txt"))
    End Sub

    <Fact>
    Sub ImportAddsTheChosenFilesLinesWithoutAtsOrRepeats()
        ' A FULL PATH, SINCE THE DIALOG MAY MOVE THE WORKING DIRECTORY; SETTING IT ALSO TELLS
        ' ANSWER TO FILL THE DIALOG.
        ImportFile = IO.Path.GetFullPath("import.txt")
        IO.File.WriteAllText(ImportFile, String.Join(vbCrLf, {"@dan@spam.example", "ann@spam.example", "bob@spam.example"}))
        Seed("ann@spam.example")
        Dim f = Open()
        f.Button6.PerformClick()
        IO.File.Delete(ImportFile)
        Assert.Equal({"ann@spam.example", "bob@spam.example", "dan@spam.example"}, Listed(f.ListBox2))
    End Sub

    <Fact>
    Sub ApplyReplacesEveryListedAccountsList()
        Seed("ann@spam.example", "bob@spam.example", "zed@spam.example")
        Dim f = Open()
        f.ListBox2.SelectedItem = "bob@spam.example"
        f.Button1.PerformClick()
        f.Button3.PerformClick()
        For Each account As String In f.ListBox5.Items
            Dim list = BlockSendersList(account)
            ' AFTER BOB IS REMOVED THE TWO ENTRIES ARE EXPECTED RENUMBERED FROM ZERO WITH NO GAP.
            Assert.Equal({"00000000", "00000001"}, list.GetSubKeyNames().OrderBy(Function(n) n))
            Assert.Equal({"ann@spam.example", "zed@spam.example"}, Exceptions(account))
            Assert.Equal(1, list.OpenSubKey("00000001").GetValue("Flags"))
        Next
    End Sub

    <Fact>
    Sub ApplyStillReplacesTheOtherListsWhenAnAccountHasNone()
        Seed("ann@spam.example", "bob@spam.example")
        Dim f = Open()
        Dim listed = f.ListBox5.Items.Cast(Of String)().ToArray()
        ' THE FIRST LISTED ACCOUNT LOSES ITS LIST BEFORE APPLY.
        Registry.CurrentUser.DeleteSubKeyTree(Accounts & listed(0) & "\Junk Mail\Block Senders List")
        f.ListBox2.SelectedItem = "bob@spam.example"
        f.Button1.PerformClick()
        f.Button3.PerformClick()
        For Each account In listed
            Assert.Equal({"ann@spam.example"}, Exceptions(account))
        Next
    End Sub

    <Fact>
    Sub ApplyWritesAListOfMoreThan255Entries()
        ' 256 ENTRIES, ONE PAST 255; A DISTINCT COUNT OF 256 MEANS NONE WAS OVERWRITTEN.
        Seed(Enumerable.Range(0, 256).Select(Function(i) "sender" & i & "@spam.example").ToArray())
        Dim f = Open()
        f.Button3.PerformClick()
        Assert.Empty(Messages)
        For Each account As String In f.ListBox5.Items
            Assert.Equal(256, Exceptions(account).Distinct().Count())
        Next
    End Sub

    <Fact>
    Sub CloseEndsTheProgram()
        Seed("ann@spam.example")
        Dim f = Open()
        f.Button4.PerformClick()
        Assert.True(f.IsDisposed)
        Assert.Empty(Application.OpenForms)
        ' THE QUIT MESSAGE THAT EXIT POSTS WOULD END THE NEXT TEST'S MESSAGE BOXES.
        Application.DoEvents()
    End Sub

    <Fact>
    Sub FirstStartBacksUpEachAccountsListWithRegedit()
        ' NOT RECURSIVE, WHICH HOLDS BECAUSE THE CONSTRUCTOR LEFT IT EMPTY.
        IO.Directory.Delete(DefaultFolder)
        Seed("ann@spam.example", "zed@spam.example")
        ' WITHOUT REGEDIT NO BACKUP IS MADE, AND THE NEXT START TRIES AGAIN.
        IO.File.Move(RegEdit, RegEdit & ".off")
        ' FINALLY PUTS THE EXECUTABLE BACK EVEN IF OPEN THROWS, OR EVERY LATER TEST WOULD RUN
        ' WITHOUT IT.
        Try
            Open().Dispose()
        Finally
            IO.File.Move(RegEdit & ".off", RegEdit)
        End Try
        Assert.Equal({"Error Generating List"}, Messages)
        Assert.False(IO.Directory.Exists(DefaultFolder))
        Messages.Clear()
        Dim f = Open()
        Assert.Equal({"A Backup of your default list has been generated"}, Messages)
        Assert.True(IO.Directory.Exists(DefaultFolder))
        ' EACH ACCOUNT'S BACKUP IS LOOKED FOR AS ACCOUNT.REG IN DEFAULTFOLDER.
        For Each account As String In f.ListBox5.Items
            Assert.True(Exported(account, "zed@spam.example"))
        Next
    End Sub

    <Fact>
    Sub RestoreBringsBackTheBackedUpLists()
        IO.Directory.Delete(DefaultFolder)
        Seed("ann@spam.example", "zed@spam.example")
        Dim f = Open()
        For Each account As String In f.ListBox5.Items
            Assert.True(Exported(account, "zed@spam.example"))
        Next
        f.TextBox1.Text = "carl@spam.example"
        f.Button7.PerformClick()
        f.Button3.PerformClick()
        ' ONE ACCOUNT'S LIST IS GONE, AND THE OPEN-FILE DIALOG MAY HAVE MOVED THE WORKING DIRECTORY.
        Registry.CurrentUser.DeleteSubKeyTree(Accounts & f.ListBox5.Items(0) & "\Junk Mail\Block Senders List")
        ' THE DIRECTORY IS SET BACK AFTER, SO LATER RELATIVE PATHS SUCH AS EXPORTED.TXT RESOLVE AS
        ' BEFORE.
        Dim home = Environment.CurrentDirectory
        Environment.CurrentDirectory = IO.Path.GetTempPath()
        f.Button2.PerformClick()
        Environment.CurrentDirectory = home
        Assert.Contains("Backup Restored", Messages)
        ' CARL, ADDED AND APPLIED AFTER THE BACKUP, IS EXPECTED GONE.
        Assert.Equal({"ann@spam.example", "zed@spam.example"}, Listed(f.ListBox2))
        For Each account As String In f.ListBox5.Items
            Assert.Equal({"ann@spam.example", "zed@spam.example"}, Exceptions(account))
        Next
    End Sub
End Class
