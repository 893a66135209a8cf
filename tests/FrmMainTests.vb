<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives a real frmMain through its controls, each test in a new temporary working directory with
''' a data folder of its own. Under Mono a MsgBox is a form on this thread: Click closes each one
''' from a Windows Forms timer and counts them.
''' </summary>
Public Class FrmMainTests
    Implements IDisposable

    ''' <summary>
    ''' Each slot file the constructor writes starts with this line; the tests that write a
    ''' different first line expect loading and saving to refuse that slot.
    ''' </summary>
    Private Const Header As String = "#/inh/user/user.c"
    Private ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    ''' <summary>
    ''' Field initializers run before the constructor body, so this holds the working directory from
    ''' before the test moved into Folder, and Dispose goes back to it.
    ''' </summary>
    Private ReadOnly OldDirectory As String = Directory.GetCurrentDirectory()
    Private ReadOnly Main As New frmMain()

    Public Sub New()
        ' The folder is made current so that every relative data path below, and any the form
        ' uses, resolves inside it.
        Directory.CreateDirectory(Folder)
        Directory.SetCurrentDirectory(Folder)
        ' Slot one sets GiftPoint and Cash; slot two leaves them out, so loading slot two must
        ' show 0 in those boxes.
        WriteSlot("user.dat", Header, "Name ""Hero One""", "IdNumber 1001", "MaxLevel 45", "Level 45", "Experience 123456", "GiftPoint 12", "Cash 5000", "Title ""Wanderer""")
        WriteSlot("user.dat#2", Header, "Name ""Hero Two""", "IdNumber 1002", "MaxLevel 30", "Level 30", "Experience 9876", "Title ""Healer""")
        File.WriteAllText(AccountFile("list.dat"), "hero1" & vbCrLf)
        ' The form is shown only after the account files exist.
        Main.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Main.Dispose()
        ' The old directory is restored before deletion, so the temporary folder is no longer the
        ' working directory when it is removed.
        Directory.SetCurrentDirectory(OldDirectory)
        Directory.Delete(Folder, True)
    End Sub

    Private Shared Function AccountFile(ByVal name As String) As String
        ' CreateDirectory makes every missing level and does nothing when the path already exists,
        ' so each call may repeat it.
        Directory.CreateDirectory("data/h/e/r/hero1")
        Return "data/h/e/r/hero1/" & name
    End Function

    Private Shared Sub WriteSlot(ByVal name As String, ByVal ParamArray lines() As String)
        ' Lines are joined with CrLf and the file ends with one more, the exact form later
        ' assertions compare against.
        File.WriteAllText(AccountFile(name), String.Join(vbCrLf, lines) & vbCrLf)
    End Sub

    Private Function Box(ByVal name As String) As Control
        ' The search covers nested containers; a name no control has makes the (0) index throw.
        Return Main.Controls.Find(name, True)(0)
    End Function

    ' Name, ID, level, experience, currency and ability points, as the boxes show them.
    Private Function Values() As String()
        Return {Box("TextBox2").Text, Box("TextBox3").Text, Box("TextBox4").Text, Box("TextBox5").Text, Box("TextBox6").Text, Box("TextBox7").Text}
    End Function

    ' Clicks the button, then handles what it posted; returns how many message boxes were shown.
    Private Function Click(ByVal name As String) As Integer
        Dim shown As New List(Of Form)
        ' The timer ticks on this thread while a message box runs its own loop, so the boxes can
        ' be closed from here.
        Dim timer As New Timer With {.Interval = 20}
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms
                                       ' Exit For closes at most one new form per tick, and a form
                                       ' is recorded only once, so the count is the number of
                                       ' distinct boxes.
                                       If f IsNot Main AndAlso Not shown.Contains(f) Then shown.Add(f) : f.Close() : Exit For
                                   Next
                               End Sub
        timer.Start()
        CType(Box(name), Button).PerformClick()
        ' DoEvents handles what the click posted before the timer is disposed, and disposing stops
        ' it from closing forms after this call.
        Application.DoEvents()
        timer.Dispose()
        Return shown.Count
    End Function

    Private Function Load(ByVal slot As Integer, Optional ByVal account As String = "hero1") As Integer
        Box("TextBox1").Text = account
        ' Slots are numbered from 1 while the combo box index starts at 0, so slot 3 selects index
        ' 2.
        CType(Box("ComboBox1"), ComboBox).SelectedIndex = slot - 1
        Return Click("LoadButton")
    End Function

    <Fact>
    Public Sub StartShowsDefaultsSlotsAndCopyright()
        Assert.Equal({"Vô Danh Thị", "0", "0", "0", "0", "0"}, Values())
        Assert.False(Box("TextBox2").Enabled Or Box("TextBox7").Enabled Or Box("SaveButton").Enabled)
        Dim slots = CType(Box("ComboBox1"), ComboBox)
        Assert.Equal({"1", "2", "3", "4", "5", "6"}, slots.Items.Cast(Of String)())
        Assert.Equal(0, slots.SelectedIndex)
        Assert.Equal("Copyright © GM Tool", Box("Copyright").Text)
    End Sub

    <Fact>
    Public Sub LoadFillsTheBoxesFromSlotOneAndSlotTwo()
        Assert.Equal(0, Load(1))
        Assert.Equal({"Hero One", "1001", "45", "123456", "5000", "12"}, Values())
        Assert.Equal(File.ReadAllText(AccountFile("user.dat")), Box("RichTextBox1").Text)
        Assert.True(Box("TextBox3").Enabled And Box("SaveButton").Enabled And Box("Button4").Enabled)
        Assert.Equal(0, Load(2))
        Assert.Equal({"Hero Two", "1002", "30", "9876", "0", "0"}, Values())
    End Sub

    <Fact>
    Public Sub LoadRefusesBadAccountsMissingSlotsAndWrongHeaders()
        For Each account In {"ab", "he#ro", "nobody"}
            Assert.Equal(1, Load(1, account))
        Next
        ' No file exists for slot four.
        Assert.Equal(1, Load(4))
        Assert.False(Box("TextBox2").Enabled)
        WriteSlot("user.dat#3", "#/inh/user/other.c", "Level 9")
        ' Slot one is loaded first, so the rejected slot three must leave its values in the boxes,
        ' such as level 45.
        Load(1)
        Assert.Equal(1, Load(3))
        Assert.False(Box("TextBox2").Enabled Or Box("TextBox3").Enabled Or Box("TextBox7").Enabled Or Box("SaveButton").Enabled Or Box("RichTextBox1").Enabled)
        Assert.Equal("45", Box("TextBox4").Text)
        ' A raw save may then not write the earlier character over the rejected file.
        Click("Button4")
        Assert.Equal("#/inh/user/other.c" & vbCrLf & "Level 9" & vbCrLf, File.ReadAllText(AccountFile("user.dat#3")))
    End Sub

    <Fact>
    Public Sub NumberBoxesKeepTheirBoundsWithTheCaretAfterTheDigits()
        Load(1)
        For Each name In {"TextBox3", "TextBox4", "TextBox5", "TextBox6", "TextBox7"}
            ' The level box is capped at 150 and every other number box at 2000000000.
            Dim bound As String = If(name = "TextBox4", "150", "2000000000")
            ' Each pair is input and expected text: a negative becomes 0, a value over the cap
            ' becomes the cap, and leading zeros are dropped, putting the caret at 2 for 42.
            For Each c In {({"-5", "0"}), ({"2000000001", bound}), ({"0042", "42"})}
                Dim input = CType(Box(name), TextBox)
                input.Text = c(0)
                Application.DoEvents()
                Assert.Equal(c(1), input.Text)
                Assert.Equal(Len(c(1)), input.SelectionStart)
            Next
        Next
    End Sub

    <Fact>
    Public Sub SaveWritesTheBoxesToTheChosenSlotOnly()
        Dim slot1 As String = File.ReadAllText(AccountFile("user.dat"))
        Load(2)
        Dim edits = {"Hero Dos", "2002", "60", "5555", "300", "8"}
        For i = 0 To 5
            Box("TextBox" & i + 2).Text = edits(i)
        Next
        Assert.Equal(1, Click("SaveButton"))
        ' One level box sets both MaxLevel and Level, GiftPoint moves after IdNumber, and Title is
        ' kept from the loaded file.
        Assert.Equal(String.Join(vbCrLf, Header, "Name ""Hero Dos""", "IdNumber 2002", "GiftPoint 8", "MaxLevel 60", "Level 60", "Cash 300", "Experience 5555", "Title ""Healer""", ""), File.ReadAllText(AccountFile("user.dat#2")))
        Assert.Equal(edits, Values())
        Assert.Equal(slot1, File.ReadAllText(AccountFile("user.dat")))
        WriteSlot("user.dat#2", "#/inh/user/other.c", "Level 9")
        ' With the header changed on disk after loading, saving still shows one box but leaves the
        ' file as it is.
        Assert.Equal(1, Click("SaveButton"))
        Assert.Equal("#/inh/user/other.c" & vbCrLf & "Level 9" & vbCrLf, File.ReadAllText(AccountFile("user.dat#2")))
    End Sub

    <Fact>
    Public Sub RawSaveWritesTheSlotWithCrLfAndReloadsTheBoxes()
        Load(1)
        ' Windows' control gives its text with Lf breaks.
        Box("RichTextBox1").Text = Header & vbLf & "Name ""Hero X""" & vbLf & "Level 99" & vbLf & "Cash 7"
        Assert.Equal(0, Click("Button4"))
        ' Fields absent from the raw text show 0 in their boxes.
        Assert.Equal({"Hero X", "0", "99", "0", "7", "0"}, Values())
        ' Lf breaks are written as CrLf, and no line break is added after the last line.
        Assert.Equal(Header & vbCrLf & "Name ""Hero X""" & vbCrLf & "Level 99" & vbCrLf & "Cash 7", File.ReadAllText(AccountFile("user.dat")))
        ' Mono's control gives it back with the Cr Lf of the file it was loaded from.
        Dim slot1 As String = File.ReadAllText(AccountFile("user.dat"))
        Load(2)
        Box("RichTextBox1").Text = Replace(Box("RichTextBox1").Text, "Level 30", "Level 31")
        Assert.Equal(0, Click("Button4"))
        Assert.Equal("31", Box("TextBox4").Text)
        Assert.Contains(vbCrLf & "Level 31" & vbCrLf & "Experience", File.ReadAllText(AccountFile("user.dat#2")))
        ' Writing slot two leaves slot one as it was.
        Assert.Equal(slot1, File.ReadAllText(AccountFile("user.dat")))
    End Sub

End Class
