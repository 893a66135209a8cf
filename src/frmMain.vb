Imports System.IO

''' <summary>
''' Has no fields of its own: the handlers share state only through the form's controls, so the
''' values LoadButton_Click puts in the text boxes are what SaveButton_Click and Button4_Click later
''' write back.
''' </summary>
Public Class frmMain

    ' Queues a message for a window, to be handled later on that window's thread.
    Private Declare Function PostMessage Lib "user32" Alias "PostMessageA" (ByVal hWnd As IntPtr, ByVal wMsg As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As Boolean

    ''' <summary>
    ''' Puts placeholder values in the fields, which stay disabled until a character file loads, and
    ''' fills the slot list.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Cho dữ liệu mặc định
        TextBox2.Text = "Vô Danh Thị"
        TextBox3.Text = "0"
        TextBox4.Text = "0"
        TextBox5.Text = "0"
        TextBox6.Text = "0"
        TextBox7.Text = "0"

        Me.ComboBox1.DropDownStyle = ComboBoxStyle.DropDownList
        Me.ComboBox1.Items.Clear()
        ' Index 0 ("1") maps to the plain user.dat, and indexes 1 to 5 map to the "#2" to "#6"
        ' suffixes built in LoadButton_Click; DropDownList stops any other value from being typed.
        Me.ComboBox1.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6"})
        Me.ComboBox1.SelectedIndex = 0

        ' Hiển thị bản quyền ứng dụng
        Copyright.Text = My.Application.Info.Copyright
    End Sub

    ''' <summary>
    ''' Checks the account name, finds the slot's file, checks its header, picks known fields out by
    ''' key prefix, then fills and enables the edit boxes, both save buttons and the raw-text box.
    ''' </summary>
    Private Sub LoadButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadButton.Click
        ' Xét biến
        Dim Buff As String
        Dim UserDat As String
        Dim nMaxLevel As Integer = Nothing
        Dim nLevel As Integer = 0
        Dim nExperience As Integer = 0
        Dim nGiftPoint As Integer = 0
        Dim nCash As Integer = 0
        Dim nHP() As String = New String(1) {}
        Dim nMP() As String = New String(1) {}
        Dim nID As Integer = 0
        Dim sName As String = "Vô Danh Thị"

        ' Kiểm tra dữ liệu
        If Len(TextBox1.Text) < 3 Or Len(TextBox1.Text) > 20 Then MsgBox("Tên tài khoản của bạn phải từ 3 ~ 20 ký tự. ") : Exit Sub

        ' The length check must run first, because Chars(0) to Chars(2) throw on names shorter
        ' than three; for example "hero1" gives ./data/h/e/r/hero1/user.dat, relative to the
        ' working directory.
        Dim File As String = "./data/" & TextBox1.Text.Chars(0) & "/" & TextBox1.Text.Chars(1) & "/" & TextBox1.Text.Chars(2) & "/" & TextBox1.Text & "/user.dat"
        Dim FileList As String = "./data/" & TextBox1.Text.Chars(0) & "/" & TextBox1.Text.Chars(1) & "/" & TextBox1.Text.Chars(2) & "/" & TextBox1.Text & "/list.dat"

        If InStr(TextBox1.Text, "#") Then MsgBox("Tên tài khoản của bạn chỉ có thể sử dụng ký tự, số, dấu gạch - hoặc đấu gạch _. ") : Exit Sub
        ' A nonzero index counts as True, so slot index 2 makes the path end in "user.dat#3",
        ' while index 0 keeps the plain name.
        If ComboBox1.SelectedIndex Then File &= "#" & ComboBox1.SelectedIndex + 1
        ' list.dat marks an existing account and the user.dat file marks an existing character
        ' slot; either one missing stops the load before any field changes.
        If Not System.IO.File.Exists(FileList) Then MsgBox("Tài khoản này không tồn tại! ") : Exit Sub
        If Not System.IO.File.Exists(File) Then MsgBox("Nhân vật này không tồn tại! ") : Exit Sub

        ' Đọc dữ liệu tập tin
        Dim rFile As New StreamReader(File)
        ' The whole file is read at once, and the same text is shown unchanged in RichTextBox1 at
        ' the end.
        UserDat = rFile.ReadToEnd()
        rFile.Close()
        rFile.Dispose()

        ' Tách dữ liệu
        Dim tUserDat() As String = UserDat.Split(ControlChars.Cr)
        Dim i As Integer

        ' Kiểm tra thông tin file
        TextBox2.Enabled = False
        ' The fields, the raw text and both save buttons are disabled before the header check, so
        ' a rejected file leaves nothing to edit or save over it.
        TextBox3.Enabled = False
        TextBox4.Enabled = False
        TextBox5.Enabled = False
        TextBox6.Enabled = False
        TextBox7.Enabled = False
        SaveButton.Enabled = False
        Button4.Enabled = False
        RichTextBox1.Enabled = False
        ' The first piece has no leading Lf, so it is compared whole; a file whose first line
        ' differs is rejected with no fields filled.
        If Not tUserDat(0) = "#/inh/user/user.c" Then MsgBox("Nội dung tập tin không hợp lệ, vui lòng kiểm tra lại hoặc liên hệ với tác giả để biết chi tiết") : Exit Sub
        ' Splitting on Cr alone leaves the Lf of each CrLf at the start of every later line, which
        ' is why each key is matched from position 2 of Mid.
        For i = 0 To tUserDat.Count - 1
            Buff = tUserDat(i)
            ' Example: Lf & "MaxLevel 120" has the key at positions 2 to 10, so Mid from 11 gives
            ' "120"; Val skips trailing junk and returns 0 for an empty rest.
            If Mid(Buff, 2, 9) = "MaxLevel " Then
                nMaxLevel = Val(Mid(tUserDat(i), 11, Len(tUserDat(i)))) 'Dùng hàm val để chuyển dxlieu từ string sang Integer. Nó sẽ bỏ qua các dxlieu rác. cắt từ 11 trở đi đến cuối
            ElseIf Mid(Buff, 2, 6) = "Level " Then ' Level
                ' For Lf & "Level 50", Mid from 7 gives " 50"; Val ignores the leading space, so
                ' nLevel becomes 50.
                nLevel = Val(Mid(tUserDat(i), 7, Len(tUserDat(i))))
            ElseIf Mid(Buff, 2, 11) = "Experience " Then ' Experience
                ' "Experience " takes positions 2 to 12, so the number starts at 13.
                nExperience = Val(Mid(tUserDat(i), 13, Len(tUserDat(i))))
            ElseIf Mid(Buff, 2, 10) = "GiftPoint " Then ' Gift Point
                ' "GiftPoint " takes positions 2 to 11, so the number starts at 12.
                nGiftPoint = Val(Mid(tUserDat(i), 12, Len(tUserDat(i))))
            ElseIf Mid(Buff, 2, 5) = "Cash " Then ' Cash
                nCash = Val(Mid(tUserDat(i), 7, Len(tUserDat(i))))
            ElseIf Mid(Buff, 2, 4) = "HP " Then ' HP
                Dim tmphp As String = Mid(Buff, 6, Len(Buff))
                tmphp = Replace(tmphp, "(/", "")
                tmphp = Replace(tmphp, ",/)", "")
                nHP = tmphp.Split(",")
            ElseIf Mid(Buff, 2, 4) = "MP " Then ' MP
                Dim tmpmp As String = Mid(Buff, 6, Len(Buff))
                tmpmp = Replace(tmpmp, "(/", "")
                tmpmp = Replace(tmpmp, ",/)", "")
                nMP = tmpmp.Split(",")
            ElseIf Mid(Buff, 2, 9) = "IdNumber " Then ' ID
                ' "IdNumber " takes positions 2 to 10, so the number starts at 11.
                nID = Val(Mid(tUserDat(i), 11, Len(tUserDat(i))))
            ElseIf Mid(Buff, 2, 5) = "Name " Then ' Name
                ' For Lf & "Name " & Chr(34) & "Abc" & Chr(34), Mid from 7 gives the quoted name,
                ' and every double quote is then removed.
                sName = Mid(tUserDat(i), 7, Len(tUserDat(i)))
                sName = Replace(sName, Chr(34), "")
            End If
        Next

        ' Ghi thông tin ra ngoài
        TextBox2.Text = sName
        TextBox2.Enabled = True
        ' Integers become text by implicit conversion; keys missing from the file leave the
        ' defaults, 0 and "Vô Danh Thị".
        TextBox3.Text = nID
        TextBox3.Enabled = True
        TextBox4.Text = nLevel
        TextBox4.Enabled = True
        TextBox5.Text = nExperience
        TextBox5.Enabled = True
        TextBox6.Text = nCash
        TextBox6.Enabled = True
        TextBox7.Text = nGiftPoint
        TextBox7.Enabled = True
        ' Saving is enabled only after a file passed the header check.
        SaveButton.Enabled = True
        Button4.Enabled = True

        ' Xuất toàn bộ dữ liệu ra ngoài
        Me.RichTextBox1.Text = UserDat
        ' The raw text can be edited here and written back with Button4.
        RichTextBox1.Enabled = True
    End Sub

    ' == ID Start ==
    Private Sub TextBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox3.KeyPress
        ' The key is lowercased first, so capital letters are blocked too; digits and control keys
        ' such as Backspace are not in the list and pass through.
        e.KeyChar = Char.ToLower(e.KeyChar)
        If InStr("abcdefghijklmnopqrstuvwxyz`~-=[];'\,./!@#$%^&*()_+{}:|<>? ", e.KeyChar) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Keeps the ID between 0 and 2000000000; each rewrite of Text fires this handler again, and it
    ''' stops once the text is a plain number.
    ''' </summary>
    Private Sub TextBox3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        If Val(TextBox3.Text) < 0 Then
            TextBox3.Text = "0"
            ' Setting Text moves the caret to the start, so End key messages are posted to put it
            ' back after the digits.
            PostMessage(TextBox3.Handle, &H100, Keys.End, IntPtr.Zero)
            PostMessage(TextBox3.Handle, &H102, Keys.End, IntPtr.Zero)
            PostMessage(TextBox3.Handle, &H101, Keys.End, IntPtr.Zero)
        ElseIf Val(TextBox3.Text) > 2000000000 Then
            TextBox3.Text = "2000000000"
            PostMessage(TextBox3.Handle, &H100, Keys.End, IntPtr.Zero)
            PostMessage(TextBox3.Handle, &H102, Keys.End, IntPtr.Zero)
            PostMessage(TextBox3.Handle, &H101, Keys.End, IntPtr.Zero)
        ElseIf Not IsNumeric(TextBox3.Text) Or Len(TextBox3.Text) > 1 And Val(Mid(TextBox3.Text, 1, 1)) = 0 Then
            TextBox3.Text = Val(TextBox3.Text)
            PostMessage(TextBox3.Handle, &H100, Keys.End, IntPtr.Zero)
            PostMessage(TextBox3.Handle, &H102, Keys.End, IntPtr.Zero)
            PostMessage(TextBox3.Handle, &H101, Keys.End, IntPtr.Zero)
        End If
    End Sub
    ' == ID End ==

    ' == Level Start ==
    Private Sub TextBox4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox4.KeyPress
        ' Same key filter as the ID box.
        e.KeyChar = Char.ToLower(e.KeyChar)
        If InStr("abcdefghijklmnopqrstuvwxyz`~-=[];'\,./!@#$%^&*()_+{}:|<>? ", e.KeyChar) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Same clamping as the ID box, but the level cap is 150, so "200" becomes "150".
    ''' </summary>
    Private Sub TextBox4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        If Val(TextBox4.Text) < 0 Then
            TextBox4.Text = "0"
            PostMessage(TextBox4.Handle, &H100, Keys.End, IntPtr.Zero)
            PostMessage(TextBox4.Handle, &H102, Keys.End, IntPtr.Zero)
            PostMessage(TextBox4.Handle, &H101, Keys.End, IntPtr.Zero)
        ElseIf Val(TextBox4.Text) > 150 Then
            TextBox4.Text = "150"
            PostMessage(TextBox4.Handle, &H100, Keys.End, IntPtr.Zero)
            PostMessage(TextBox4.Handle, &H102, Keys.End, IntPtr.Zero)
            PostMessage(TextBox4.Handle, &H101, Keys.End, IntPtr.Zero)
        ElseIf Not IsNumeric(TextBox4.Text) Or Len(TextBox4.Text) > 1 And Val(Mid(TextBox4.Text, 1, 1)) = 0 Then
            TextBox4.Text = Val(TextBox4.Text)
            PostMessage(TextBox4.Handle, &H100, Keys.End, IntPtr.Zero)
            PostMessage(TextBox4.Handle, &H102, Keys.End, IntPtr.Zero)
            PostMessage(TextBox4.Handle, &H101, Keys.End, IntPtr.Zero)
        End If
    End Sub

    Private Sub TextBox5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox5.KeyPress
        e.KeyChar = Char.ToLower(e.KeyChar)
        If InStr("abcdefghijklmnopqrstuvwxyz`~-=[];'\,./!@#$%^&*()_+{}:|<>? ", e.KeyChar) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Experience uses the same 0 to 2000000000 clamp.
    ''' </summary>
    Private Sub TextBox5_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged
        If Val(TextBox5.Text) < 0 Then
            TextBox5.Text = "0"
            PostMessage(TextBox5.Handle, &H100, Keys.End, IntPtr.Zero)
            PostMessage(TextBox5.Handle, &H102, Keys.End, IntPtr.Zero)
            PostMessage(TextBox5.Handle, &H101, Keys.End, IntPtr.Zero)
        ElseIf Val(TextBox5.Text) > 2000000000 Then
            TextBox5.Text = "2000000000"
            PostMessage(TextBox5.Handle, &H100, Keys.End, IntPtr.Zero)
            PostMessage(TextBox5.Handle, &H102, Keys.End, IntPtr.Zero)
            PostMessage(TextBox5.Handle, &H101, Keys.End, IntPtr.Zero)
        ElseIf Not IsNumeric(TextBox5.Text) Or Len(TextBox5.Text) > 1 And Val(Mid(TextBox5.Text, 1, 1)) = 0 Then
            TextBox5.Text = Val(TextBox5.Text)
            PostMessage(TextBox5.Handle, &H100, Keys.End, IntPtr.Zero)
            PostMessage(TextBox5.Handle, &H102, Keys.End, IntPtr.Zero)
            PostMessage(TextBox5.Handle, &H101, Keys.End, IntPtr.Zero)
        End If
    End Sub

    Private Sub TextBox6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox6.KeyPress
        e.KeyChar = Char.ToLower(e.KeyChar)
        If InStr("abcdefghijklmnopqrstuvwxyz`~-=[];'\,./!@#$%^&*()_+{}:|<>? ", e.KeyChar) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Currency uses the same 0 to 2000000000 clamp.
    ''' </summary>
    Private Sub TextBox6_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox6.TextChanged
        If Val(TextBox6.Text) < 0 Then
            TextBox6.Text = "0"
            PostMessage(TextBox6.Handle, &H100, Keys.End, IntPtr.Zero)
            PostMessage(TextBox6.Handle, &H102, Keys.End, IntPtr.Zero)
            PostMessage(TextBox6.Handle, &H101, Keys.End, IntPtr.Zero)
        ElseIf Val(TextBox6.Text) > 2000000000 Then
            TextBox6.Text = "2000000000"
            PostMessage(TextBox6.Handle, &H100, Keys.End, IntPtr.Zero)
            PostMessage(TextBox6.Handle, &H102, Keys.End, IntPtr.Zero)
            PostMessage(TextBox6.Handle, &H101, Keys.End, IntPtr.Zero)
        ElseIf Not IsNumeric(TextBox6.Text) Or Len(TextBox6.Text) > 1 And Val(Mid(TextBox6.Text, 1, 1)) = 0 Then
            TextBox6.Text = Val(TextBox6.Text)
            PostMessage(TextBox6.Handle, &H100, Keys.End, IntPtr.Zero)
            PostMessage(TextBox6.Handle, &H102, Keys.End, IntPtr.Zero)
            PostMessage(TextBox6.Handle, &H101, Keys.End, IntPtr.Zero)
        End If
    End Sub

    Private Sub TextBox7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox7.KeyPress
        e.KeyChar = Char.ToLower(e.KeyChar)
        If InStr("abcdefghijklmnopqrstuvwxyz`~-=[];'\,./!@#$%^&*()_+{}:|<>? ", e.KeyChar) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Ability points use the same 0 to 2000000000 clamp.
    ''' </summary>
    Private Sub TextBox7_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox7.TextChanged
        If Val(TextBox7.Text) < 0 Then
            TextBox7.Text = "0"
            PostMessage(TextBox7.Handle, &H100, Keys.End, IntPtr.Zero)
            PostMessage(TextBox7.Handle, &H102, Keys.End, IntPtr.Zero)
            PostMessage(TextBox7.Handle, &H101, Keys.End, IntPtr.Zero)
        ElseIf Val(TextBox7.Text) > 2000000000 Then
            TextBox7.Text = "2000000000"
            PostMessage(TextBox7.Handle, &H100, Keys.End, IntPtr.Zero)
            PostMessage(TextBox7.Handle, &H102, Keys.End, IntPtr.Zero)
            PostMessage(TextBox7.Handle, &H101, Keys.End, IntPtr.Zero)
        ElseIf Not IsNumeric(TextBox7.Text) Or Len(TextBox7.Text) > 1 And Val(Mid(TextBox7.Text, 1, 1)) = 0 Then
            TextBox7.Text = Val(TextBox7.Text)
            PostMessage(TextBox7.Handle, &H100, Keys.End, IntPtr.Zero)
            PostMessage(TextBox7.Handle, &H102, Keys.End, IntPtr.Zero)
            PostMessage(TextBox7.Handle, &H101, Keys.End, IntPtr.Zero)
        End If
    End Sub

    ''' <summary>
    ''' Reads the chosen slot's file again, rewrites only the matched key lines from the text boxes,
    ''' joins the lines back and overwrites the file, then triggers a reload.
    ''' </summary>
    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        ' Kiểm tra dữ liệu
        If Len(TextBox1.Text) < 3 Or Len(TextBox1.Text) > 20 Then MsgBox("Tên tài khoản của bạn phải từ 3 ~ 20 ký tự. ") : Exit Sub

        Dim data As String
        Dim File As String = "./data/" & TextBox1.Text.Chars(0) & "/" & TextBox1.Text.Chars(1) & "/" & TextBox1.Text.Chars(2) & "/" & TextBox1.Text & "/user.dat"
        Dim FileList As String
        Dim rFile As StreamReader
        Dim rFL As StreamReader
        Dim wFile As StreamWriter
        Dim UserDat As String
        Dim tUserDat() As String
        Dim i As Integer
        ' The same slot suffix as in LoadButton_Click.
        If ComboBox1.SelectedIndex Then File &= "#" & ComboBox1.SelectedIndex + 1

        ' Đọc file lưu quá khứ
        If Not TextBox1.Text.Chars(Len(TextBox1.Text) - 2) = "#" Then
            ' If the second-to-last character is "#", the last two characters are dropped to get
            ' the account folder for list.dat.
            FileList = "./data/" & TextBox1.Text.Chars(0) & "/" & TextBox1.Text.Chars(1) & "/" & TextBox1.Text.Chars(2) & "/" & TextBox1.Text & "/list.dat"
        Else
            FileList = "./data/" & TextBox1.Text.Chars(0) & "/" & TextBox1.Text.Chars(1) & "/" & TextBox1.Text.Chars(2) & "/" & Mid(TextBox1.Text, 1, Len(TextBox1.Text) - 2) & "/list.dat"
        End If
        If Not System.IO.File.Exists(File) Then MsgBox("Tài khoản này không tồn tại! ") : Exit Sub
        rFile = New StreamReader(File)
        rFL = New StreamReader(FileList)

        ' Thay đổi & Xuất dữ liệu
        UserDat = rFile.ReadToEnd
        rFile.Close()
        rFL.Close()
        rFile.Dispose()
        rFL.Dispose()
        ' Tách dữ liệu
        tUserDat = UserDat.Split(ControlChars.Cr)

        ' Kiểm tra thông tin file
        If Not tUserDat(0) = "#/inh/user/user.c" Then MsgBox("Nội dung cũ của tập tin không hợp lệ, vui lòng kiểm tra lại hoặc liên hệ với tác giả để biết chi tiết") : Exit Sub

        Dim NewUserDat As String = ""
        For i = 0 To tUserDat.Count - 1
            data = tUserDat(i)
            
            ' Example: Lf & "MaxLevel 120" with level box 50 becomes Lf & "MaxLevel 50"; the level
            ' box sets both Level and MaxLevel.
            If Mid(data, 2, 9) = "MaxLevel " Then
                tUserDat(i) = ""
                If Val(TextBox7.Text) > 0 Then
                    Dim ExistingLine As String = Nothing
                    For x = 0 To tUserDat.Count - 1
                        If Mid(tUserDat(x), 2, 10) = "GiftPoint " Then ExistingLine = tUserDat(x)
                    Next
                    ' When ability points are above 0 and no GiftPoint line exists, Lf &
                    ' "GiftPoint n" & Cr is put in front of the MaxLevel line, inside the same array
                    ' element, so that it ends in Cr Lf as the other lines do.
                    If ExistingLine = Nothing Then tUserDat(i) &= vbLf & "GiftPoint " & Val(TextBox7.Text) & vbCr
                End If
                tUserDat(i) &= Mid(data, 1, 10) & Val(TextBox4.Text)

            ElseIf Mid(data, 2, 6) = "Level " Then ' Level
                ' Mid(data, 1, 7) keeps the Lf and "Level ", so only the number after it is
                ' replaced.
                tUserDat(i) = Mid(data, 1, 7) & Val(TextBox4.Text)
                If Val(TextBox6.Text) > 0 Then
                    Dim ExistingLine As String = Nothing
                    For x = 0 To tUserDat.Count - 1
                        If Mid(tUserDat(x), 2, 5) = "Cash " Then ExistingLine = tUserDat(x)
                    Next
                    ' A missing Cash line is added after the Level line, in the same element, when
                    ' the currency value is above 0.
                    If ExistingLine = Nothing Then tUserDat(i) &= vbCrLf & "Cash " & Val(TextBox6.Text)
                End If

            ElseIf Mid(data, 2, 11) = "Experience " Then ' Experience
                ' Mid(data, 1, 12) keeps the Lf and "Experience "; the same prefix rule applies to
                ' GiftPoint (11) and Cash (6).
                tUserDat(i) = Mid(data, 1, 12) & Val(TextBox5.Text)

            ElseIf Mid(data, 2, 10) = "GiftPoint " Then ' Gift Point
                tUserDat(i) = Mid(data, 1, 11) & Val(TextBox7.Text)

            ElseIf Mid(data, 2, 5) = "Cash " Then ' Cash
                tUserDat(i) = Mid(data, 1, 6) & Val(TextBox6.Text)

            ElseIf Mid(data, 2, 9) = "IdNumber " Then ' ID
                tUserDat(i) = Mid(data, 1, 10) & Val(TextBox3.Text)

            ElseIf Mid(data, 2, 5) = "Name " Then ' Name
                ' The name is written back inside double quotes, the reverse of the quote
                ' stripping done on load.
                tUserDat(i) = Mid(data, 1, 6) & Chr(34) & TextBox2.Text & Chr(34)

            End If
        Next

        ' Gộp lại dữ liệu
        NewUserDat = tUserDat(0)
        ' Joining with Cr restores the original CrLf breaks, because each piece still begins with
        ' its Lf.
        For i = 1 To tUserDat.Count - 1
            NewUserDat &= vbCr & tUserDat(i)
        Next

        ' Ghi lại dữ liệu
        wFile = New StreamWriter(File)
        wFile.Write(NewUserDat)
        wFile.Close()
        wFile.Dispose()
        MsgBox("Đã lưu dữ liệu nhân vật thành công!")
        RichTextBox1.Text = NewUserDat
        ' PostMessage only queues the message, so it is handled after this handler returns and the
        ' writer is closed, and LoadButton then reloads the file.
        PostMessage(LoadButton.Handle, &HF5, Nothing, IntPtr.Zero)
    End Sub

    ''' <summary>
    ''' Button3 is also the form's CancelButton, so Esc closes the form too.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

#Region "Script only"
    ''' <summary>
    ''' Writes the raw text from RichTextBox1 to the chosen slot's file, ignoring the field boxes;
    ''' the header line must still come first.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Kiểm tra dữ liệu
        If Len(TextBox1.Text) < 3 Or Len(TextBox1.Text) > 20 Then MsgBox("Tên tài khoản của bạn phải từ 3 ~ 20 ký tự. ") : Exit Sub

        ' Xét biến
        Dim File As String = "./data/" & TextBox1.Text.Chars(0) & "/" & TextBox1.Text.Chars(1) & "/" & TextBox1.Text.Chars(2) & "/" & TextBox1.Text & "/user.dat"
        Dim data As String
        Dim wFile As StreamWriter
        If ComboBox1.SelectedIndex Then File &= "#" & ComboBox1.SelectedIndex + 1

        ' Xuất dữ liệu cũ
        If Not System.IO.File.Exists(File) Then MsgBox("Tài khoản này không tồn tại! ") : Exit Sub
        ' Windows' RichTextBox gives its text with Lf breaks only, Mono's with the Cr Lf it was set
        ' with; the Cr is dropped so that both are split on Lf here.
        data = Replace(RichTextBox1.Text, vbCr, "")
        Dim tUserDat() = data.Split(ControlChars.Lf)

        ' Kiểm tra thông tin
        If Not tUserDat(0) = "#/inh/user/user.c" Then MsgBox("Nội dung chỉnh sửa không hợp lệ, vui lòng kiểm tra lại hoặc liên hệ với tác giả để biết chi tiết") : Exit Sub
        Dim NewUserDat As String = ""

        ' Gộp lại dữ liệu
        NewUserDat = tUserDat(0)
        ' Rejoining with vbCrLf writes every line break as Cr Lf, the form the field parser above
        ' expects.
        For i = 1 To tUserDat.Count - 1
            NewUserDat &= vbCrLf & tUserDat(i)
        Next

        ' Ghi lại dữ liệu
        wFile = New StreamWriter(File)
        wFile.Write(NewUserDat)
        wFile.Close()
        wFile.Dispose()
        RichTextBox1.Text = NewUserDat
        ' Queues a reload so the fields show the values from the raw text just saved.
        PostMessage(LoadButton.Handle, &HF5, Nothing, IntPtr.Zero)
    End Sub
#End Region

End Class
