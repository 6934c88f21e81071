''' <summary>
''' Drives Form1 through its own buttons, the way a user does, on a thread of its own with the form
''' shown. Modal forms (file and folder dialogs, WarnDialog1, NumDialog1, MessageBox) are answered
''' by clicking one of their buttons.
''' </summary>
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' A fresh folder under the temp path for each test, because xUnit builds a new instance per
    ''' test. Inputs are made here, and Open is expected to point the output folder at this same
    ''' directory.
    ''' </summary>
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())

    Public Sub New()
        Directory.CreateDirectory(dir)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The recursive delete removes the inputs and every file the form wrote.
        Directory.Delete(dir, True)
    End Sub

    ' Negative and distinct for every block i, channel j and sample k, so byte order, sign and
    ' alignment all show in the output.
    Private Shared Function Sample(i As Integer, j As Integer, k As Integer) As Integer
        ' The extra -1 keeps block 0, channel 0, sample 0 from being zero. For example, i=8, j=1,
        ' k=0 gives -80100001, so block and channel both show in the digits.
        Return -(i * 10000000 + j * 100000 + k) - 1
    End Function

    Private Shared Function Line(k As Integer, value As Integer) As String
        ' One expected output row: the 1-based sample number right-aligned in 4 columns, a comma,
        ' then the value right-aligned in 10. Line(1, -80100001) gives "   1, -80100001".
        Return String.Format("{0,4:0},{1,10:0}", k, value)
    End Function

    ' Writes a data file: each block is a big-endian index, then 19 channels of big-endian samples
    ' (4096 in type 0; 8191 and a 3-byte one in type 2). Block bad_block gets a wrong index.
    Private Function MakeFile(name As String, type As Integer, blocks As Integer, Optional bad_block As Integer = -1) As String
        Dim p As String = Path.Combine(dir, name)
        Using w As New BinaryWriter(File.Create(p))
            For i As Integer = 0 To blocks - 1
                ' The index written is the block's position, except bad_block, which gets i+7 so
                ' it no longer matches.
                WriteBigEndian(w, If(i = bad_block, i + 7, i))
                For j As Integer = 0 To 18
                    ' Type 0 channels hold 4096 samples and type 2 channels hold 8191. A type 0
                    ' block is 4 + 19*4096*4 = 311300 bytes, and a type 2 block is 4 +
                    ' 19*(8191*4+3) = 622577 bytes, the sizes the Open tests rely on.
                    For k As Integer = 0 To If(type = 0, 4095, 8190)
                        WriteBigEndian(w, Sample(i, j, k))
                    Next
                    ' These three trailing bytes per type 2 channel are expected to come out as 0
                    ' in the output.
                    If type = 2 Then w.Write(New Byte() {1, 2, 3})
                Next
            Next
        End Using
        Return p
    End Function

    Private Shared Sub WriteBigEndian(w As BinaryWriter, value As Integer)
        ' BitConverter returns host byte order, which is little-endian on x86 and x64, so
        ' reversing gives big-endian.
        Dim b As Byte() = BitConverter.GetBytes(value)
        Array.Reverse(b)
        w.Write(b)
    End Sub

    ' A file of the given length with no data, for the jobs that only look at the size.
    Private Function MakeSized(name As String, length As Long) As String
        Dim p As String = Path.Combine(dir, name)
        Using fs As FileStream = File.Create(p)
            ' SetLength gives the file its size without writing any samples, which is enough for
            ' tests that only check size arithmetic.
            fs.SetLength(length)
        End Using
        Return p
    End Function

    Private Function Written() As String()
        ' "*.ch*" matches output names such as run.dat.ch02_n09 but none of the inputs. Sorting
        ' lets assertions compare against a fixed array.
        Return Directory.GetFiles(dir, "*.ch*").Select(Function(p) Path.GetFileName(p)).OrderBy(Function(n) n).ToArray()
    End Function

    Private Shared Sub WithForm(body As Action(Of Form1))
        Dim err As Exception = Nothing
        ' The form is created, shown, used and disposed on this worker thread.
        Dim t As New Threading.Thread(Sub()
                                          Try
                                              Using f As New Form1
                                                  f.Show()
                                                  body(f)
                                              End Using
                                          Catch ex As Exception
                                              ' An exception here would not reach the test's
                                              ' assertions, so it is kept and rethrown after Join,
                                              ' with the original as the inner exception.
                                              err = ex
                                          End Try
                                      End Sub)
        ' Windows Forms controls and the common dialogs need a single-threaded apartment, so the
        ' thread is set to STA before it starts.
        t.SetApartmentState(Threading.ApartmentState.STA)
        t.Start()
        t.Join()
        If err IsNot Nothing Then Throw New Exception("On the form's thread: " + err.Message, err)
    End Sub

    ' Clicks the button and answers each modal form that opens by clicking, in turn, its button with
    ' the given text. A form beyond the answers is cancelled. Returns each form's title and labels.
    Private Shared Function Click(f As Form1, button As Button, ParamArray answers() As String) As List(Of String)
        Dim answered As New List(Of Form)
        Dim shown As New List(Of String)
        ' A Timer with Tick is the Windows Forms timer, whose ticks arrive through the message
        ' loop. A modal dialog runs its own loop, so the handler fires while PerformClick below is
        ' still blocked.
        Using tm As New Timer With {.Interval = 50}
            AddHandler tm.Tick, Sub()
                                    For Each o As Form In Application.OpenForms.Cast(Of Form).ToList()
                                        ' Skips the main form, hidden forms and forms already
                                        ' answered. A clicked dialog can stay listed for another
                                        ' tick, and answering it again would use up the next
                                        ' answer.
                                        If o Is f OrElse Not o.Visible OrElse answered.Contains(o) Then Continue For
                                        answered.Add(o)
                                        shown.Add(o.Text + ": " + String.Join(" ", o.Controls.OfType(Of Label).Select(Function(l) l.Text)))
                                        ' answered.Count already includes this form. With answers
                                        ' {"OK"}, the second form gives 2 > 1 and is cancelled.
                                        If answered.Count > answers.Length Then
                                            o.DialogResult = DialogResult.Cancel
                                        Else
                                            ' The n-th form gets answers(n-1). First throws if no
                                            ' button has that text, and WithForm turns that into a
                                            ' test failure.
                                            o.Controls.OfType(Of Button).First(Function(b) b.Text = answers(answered.Count - 1)).PerformClick()
                                        End If
                                    Next
                                End Sub
            tm.Start()
            button.PerformClick()
        End Using
        ' Comparing the counts makes the test fail if an expected dialog never appears or an
        ' unexpected one had to be cancelled.
        Assert.Equal(answers.Length, shown.Count)
        Return shown
    End Function

    ' Picks the file in the Open dialog, then answers what follows.
    Private Shared Function Open(f As Form1, file As String, ParamArray answers() As String) As List(Of String)
        f.OpenFileDialog1.FileName = file
        ' "Open" answers the file dialog first, so the caller's answers apply to whatever the form
        ' shows after the file is picked. With no answers, any later dialog is cancelled.
        Return Click(f, f.btOpen, {"Open"}.Concat(answers).ToArray())
    End Function

    Private Shared Function Channels(f As Form1) As IEnumerable(Of CheckBox)
        Return f.GroupBox1.Controls.OfType(Of CheckBox)()
    End Function

    <Fact>
    Public Sub Open_takes_type_block_count_and_range_from_the_file_size()
        ' A length divisible by the type 1 and type 2 block sizes takes type 2, the last match.
        Dim cases = {({622600L, 0, 2, 622592L}), ({622596L, 1, 1, 622592L}), ({622577L, 2, 1, 622573L}),
                     ({622577L * 32768, 2, 32768, 622573L * 32768})}
        ' Each row holds the file length, the index of the radio expected to be checked (types 0
        ' to 2), the block count, and the data bytes shown in all_num. For example, 622600 = 2 ×
        ' 311300 gives two type 0 blocks and 2 × (311300 − 4) = 622592. The last row's length is
        ' beyond Integer range.
        WithForm(Sub(f)
                     Dim radios As RadioButton() = {f.RadioButton1, f.RadioButton2, f.RadioButton3}
                     For Each c As Long() In cases
                         For Each cb As CheckBox In Channels(f)
                             ' Channels are cleared first so the count of 19 shows that Open
                             ' checks all of them again.
                             cb.Checked = False
                         Next
                         Dim p As String = MakeSized(c(0).ToString, c(0))
                         Open(f, p)
                         Assert.True(radios(c(1)).Checked, c(0).ToString)
                         Assert.Equal(c(2).ToString, f.TextBox2.Text)
                         Assert.Equal(c(3).ToString, f.all_num.Text)
                         ' The range runs from 1 up to the block count, and both maximums equal
                         ' that count.
                         Assert.Equal({1D, c(2), c(2), c(2)}, {f.NumericUpDown1.Value, f.NumericUpDown1.Maximum, f.NumericUpDown2.Value, f.NumericUpDown2.Maximum})
                         Assert.Equal(19, Channels(f).Count(Function(cb) cb.Checked))
                         Assert.Equal({p, dir}, {f.TextBox1.Text, f.TextBox3.Text})
                         Assert.True(f.Button1.Enabled)
                     Next
                 End Sub)
    End Sub

    <Fact>
    Public Sub Open_cancelled_or_of_unknown_size_keeps_the_file_shown()
        Dim known As String = MakeSized("known", 622596)
        ' Being 104 bytes past a type 1 block, this length fits no type's block size and so raises
        ' the warning.
        Dim odd As String = MakeSized("odd", 622596 + 104)
        WithForm(Sub(f)
                     Open(f, known)
                     ' Cancelling the file dialog leaves the previous file and its count in place.
                     Click(f, f.btOpen, "Cancel")
                     Assert.Equal({known, "1"}, {f.TextBox1.Text, f.TextBox2.Text})
                     Assert.True(f.Button1.Enabled)

                     Dim shown As List(Of String) = Open(f, odd, "Cancel")
                     Assert.StartsWith("Warning", shown(1))
                     Assert.Equal(known, f.TextBox1.Text)
                     ' After the warning is declined, the old path stays but Start and both groups
                     ' are disabled.
                     Assert.False(f.Button1.Enabled Or f.GroupBox1.Enabled Or f.GroupBox2.Enabled)

                     ' Going on keeps the previous type and drops the partial block.
                     Open(f, odd, "OK")
                     Assert.Equal({odd, "1"}, {f.TextBox1.Text, f.TextBox2.Text})
                     ' The type stays at type 1 from the known file, and 622700 / 622596 gives 1
                     ' whole block.
                     Assert.True(f.RadioButton2.Checked And f.Button1.Enabled)

                     ' Shorter than a block: no block, and the range goes to 0.
                     Dim tiny As String = MakeSized("short", 104)
                     Open(f, tiny, "OK")
                     Assert.Equal({tiny, "0", "0", "0"}, {f.TextBox1.Text, f.TextBox2.Text, f.NumericUpDown1.Value.ToString, f.NumericUpDown2.Value.ToString})
                 End Sub)
    End Sub

    <Fact>
    Public Sub File_type_buttons_recount_the_blocks_once_a_file_is_open()
        ' 622600 bytes give 2 type 0 blocks, or 1 type 1 block with 4 bytes spare, or 1 type 2
        ' block with 23 bytes spare.
        Dim p As String = MakeSized("two", 622600)
        WithForm(Sub(f)
                     f.RadioButton2.Checked = True
                     ' With no file open, changing the type leaves the block count empty.
                     Assert.Equal("", f.TextBox2.Text)
                     Open(f, p)
                     f.RadioButton2.PerformClick()
                     Assert.Equal({"1", "622592"}, {f.TextBox2.Text, f.all_num.Text})
                     Assert.Equal(1D, f.NumericUpDown2.Maximum)
                     f.RadioButton3.PerformClick()
                     Assert.Equal({"1", "622573"}, {f.TextBox2.Text, f.all_num.Text})
                     f.RadioButton1.PerformClick()
                     Assert.Equal({"2", "622592"}, {f.TextBox2.Text, f.all_num.Text})
                     ' A type whose block is longer than the file gives no block.
                     Open(f, MakeSized("one", 311300))
                     f.RadioButton2.PerformClick()
                     Assert.Equal({"0", "0", "0"}, {f.TextBox2.Text, f.NumericUpDown1.Value.ToString, f.NumericUpDown2.Value.ToString})
                 End Sub)
    End Sub

    <Fact>
    Public Sub Channel_All_and_Clear_set_every_channel()
        Dim p As String = MakeSized("two", 622600)
        WithForm(Sub(f)
                     Open(f, p)
                     f.btClr.PerformClick()
                     Assert.Equal(0, Channels(f).Count(Function(cb) cb.Checked))
                     f.btSelall.PerformClick()
                     Assert.Equal(19, Channels(f).Count(Function(cb) cb.Checked))
                 End Sub)
    End Sub

    <Fact>
    Public Sub Set_shows_the_chosen_output_folder()
        Dim chosen As String = Directory.CreateDirectory(Path.Combine(dir, "out")).FullName
        WithForm(Sub(f)
                     f.FolderBrowserDialog1.SelectedPath = chosen
                     ' Button2 opens the folder browser, and "OK" accepts the preset SelectedPath.
                     Click(f, f.Button2, "OK")
                     Assert.Equal(chosen, f.TextBox3.Text)
                 End Sub)
    End Sub

    <Fact>
    Public Sub Start_writes_a_file_for_each_checked_channel_and_block_in_range()
        Dim p As String = MakeFile("run.dat", 0, 10)
        WithForm(Sub(f)
                     Open(f, p)
                     f.btClr.PerformClick()
                     f.cb02.Checked = True
                     f.cb05.Checked = True
                     ' The range is entered backwards, 10 down to 9; after the run the test
                     ' expects it swapped to 9..10.
                     f.NumericUpDown1.Value = 10
                     f.NumericUpDown2.Value = 9
                     ' 2 channels × 2 blocks = 4 files, which the confirmation dialog reports
                     ' before "OK".
                     Dim shown As List(Of String) = Click(f, f.Button1, "OK")
                     Assert.Contains("4 files", shown(0))
                     Assert.Equal({9D, 10D}, {f.NumericUpDown1.Value, f.NumericUpDown2.Value})
                     Assert.True(f.Button1.Enabled)
                 End Sub)
        ' Block numbers are 1-based and shown with two digits when there are 10 blocks; channel
        ' numbers are two digits.
        Assert.Equal({"run.dat.ch02_n09", "run.dat.ch02_n10", "run.dat.ch05_n09", "run.dat.ch05_n10"}, Written())
        ' n09 is block index 8 and ch02 is channel index 1, so its rows are Sample(8, 1, k),
        ' numbered from 1.
        For Each c In {({"run.dat.ch02_n09", 8, 1}), ({"run.dat.ch05_n10", 9, 4})}
            Assert.Equal(Enumerable.Range(0, 4096).Select(Function(k) Line(k + 1, Sample(c(1), c(2), k))),
                         File.ReadAllLines(Path.Combine(dir, c(0))))
        Next
    End Sub

    <Fact>
    Public Sub Start_on_type_2_writes_the_3_byte_sample_as_0()
        Dim p As String = MakeFile("old.dat", 2, 2)
        WithForm(Sub(f)
                     Open(f, p)
                     f.btClr.PerformClick()
                     f.cb19.Checked = True
                     Click(f, f.Button1, "OK")
                 End Sub)
        ' With only 2 blocks, the block number has a single digit.
        Assert.Equal({"old.dat.ch19_n1", "old.dat.ch19_n2"}, Written())
        Dim expected As IEnumerable(Of String) = Enumerable.Range(0, 8191).Select(Function(k) Line(k + 1, Sample(1, 18, k)))
        ' n2 is block index 1 and ch19 is channel index 18: 8191 samples, then row 8192 holds the
        ' 3-byte value written as 0.
        Assert.Equal(expected.Concat({Line(8192, 0)}), File.ReadAllLines(Path.Combine(dir, "old.dat.ch19_n2")))
    End Sub

    <Fact>
    Public Sub Start_writes_nothing_without_folder_channel_or_confirmation()
        Dim p As String = MakeFile("run.dat", 0, 2)
        WithForm(Sub(f)
                     Open(f, p)
                     f.btClr.PerformClick()
                     ' With no channel checked, Start shows an error instead of the confirmation.
                     Assert.StartsWith("Error", Click(f, f.Button1, "OK")(0))
                     f.btSelall.PerformClick()
                     ' 19 channels × 2 blocks = 38; cancelling the confirmation writes nothing.
                     Assert.Contains("38 files", Click(f, f.Button1, "Cancel")(0))
                     f.FolderBrowserDialog1.SelectedPath = ""
                     ' An empty folder selection gives an error as well.
                     Assert.StartsWith("Error", Click(f, f.Button1, "OK")(0))
                     ' None of the refusals leave the controls disabled.
                     Assert.True(f.Button1.Enabled And f.GroupBox1.Enabled And f.GroupBox2.Enabled)
                 End Sub)
        Assert.Empty(Written())
    End Sub

    <Fact>
    Public Sub Start_stops_at_a_wrong_block_index_and_keeps_earlier_files()
        ' Block 1 carries index 8, so reading stops there.
        Dim p As String = MakeFile("run.dat", 0, 3, bad_block:=1)
        WithForm(Sub(f)
                     Open(f, p)
                     f.btClr.PerformClick()
                     f.cb01.Checked = True
                     ' The first "OK" confirms the run and the second dismisses the error.
                     Dim shown As List(Of String) = Click(f, f.Button1, "OK", "OK")
                     Assert.StartsWith("Error", shown(1))
                     Assert.True(f.Button1.Enabled)
                 End Sub)
        ' The file from block 0, written before the mismatch, is kept; nothing is written from
        ' blocks 1 and 2.
        Assert.Equal({"run.dat.ch01_n1"}, Written())
        Assert.Equal(4096, File.ReadAllLines(Path.Combine(dir, "run.dat.ch01_n1")).Length)
    End Sub
End Class
