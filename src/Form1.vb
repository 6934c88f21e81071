' Splits a binary file of fixed-size blocks into one text file per selected block and channel.
' btOpen_Click infers one of three record formats from the file length, then sets the block count,
' the block range limits and the progress total. The radio buttons let the user override the
' format and repeat that setup, with dnt_cng muting them while btOpen_Click sets them.
' Button1_Click builds block and channel masks and confirms the file count. It then reads the file
' strictly in order, byte-swapping each 4-byte value and writing "index,value" lines.
Imports System.IO
Public Class Form1
    ''' <summary>
    ''' 0, 1 or 2. It is set by btOpen_Click or the radio buttons and read by Button1_Click to
    ''' choose block size and per-channel layout.
    ''' </summary>
    Dim file_type As Integer 'Data format type'
    ''' <summary>
    ''' Starts True, so the radio handler ignores changes until btOpen_Click has loaded a file and
    ''' cleared it.
    ''' </summary>
    Dim dnt_cng As Boolean = True
    Private Sub btOpen_Click(sender As System.Object, e As System.EventArgs) Handles btOpen.Click
        ' On cancel, the previous path from TextBox1 is restored, so an earlier file stays loaded.
        ' With no earlier file the name stays empty and the controls are disabled.
        If OpenFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then
            OpenFileDialog1.FileName = TextBox1.Text
        End If
        If OpenFileDialog1.FileName = "" Then
            disable_cont()
            Return
        End If
        Dim inp_inf As New FileInfo(OpenFileDialog1.FileName)
        Dim flg As Boolean = False
        ' Block sizes are a 4-byte header plus 19 channels. Type 0 is 4 + 19*4096*4 = 311300, and
        ' type 1 is 4 + 19*8192*4 = 622596. Type 2 is 4 + 19*(8191*4 + 3) = 622577. Checks run in
        ' order, so a length matching several sizes takes the last match.
        If inp_inf.Length Mod 311300 = 0 Then
            flg = True
            file_type = 0
        End If
        If inp_inf.Length Mod 622596 = 0 Then
            flg = True
            file_type = 1
        End If
        If inp_inf.Length Mod 622577 = 0 Then
            flg = True
            file_type = 2
        End If
        If flg = False Then
            ' No size matched. OK proceeds with whatever file_type was last set, and Cancel
            ' restores the previous name and disables controls.
            Dim warndlg As WarnDialog1 = New WarnDialog1
            warndlg.ShowDialog()
            If (warndlg.DialogResult = System.Windows.Forms.DialogResult.Cancel) Then
                warndlg.Dispose()
                OpenFileDialog1.FileName = TextBox1.Text
                Call disable_cont()
                Return
            End If
            warndlg.Dispose()
        End If
        Dim tn As Int64
        Select Case file_type 'type select'
            Case 0
                ' Truncation drops any trailing partial block when the format was forced past the
                ' warning.
                tn = Math.Truncate(inp_inf.Length / 311300)
            Case 1
                tn = Math.Truncate(inp_inf.Length / 622596)
            Case 2
                tn = Math.Truncate(inp_inf.Length / 622577)
        End Select
        TextBox2.Text = tn.ToString

        Select Case file_type
            Case 0
                ' Progress total in bytes excluding block headers, e.g. tn = 2 gives 2*19*4096*4 =
                ' 622592. Type 2 uses 19*(8191*4 + 3) = 622573 per block.
                all_num.Text = (tn * 19 * 4096 * 4).ToString
            Case 1
                all_num.Text = (tn * 19 * 8192 * 4).ToString
            Case 2
                all_num.Text = (tn * 622573).ToString
        End Select

        cur_num.Text = "0"
        ProgressBar1.Value = 0

        NumericUpDown1.Maximum = tn
        NumericUpDown2.Maximum = tn
        ' Math.Min keeps the start at 0 when the file holds no whole block, so it stays within
        ' Maximum.
        NumericUpDown1.Value = Math.Min(1, tn)
        NumericUpDown2.Value = tn

        TextBox1.Text = OpenFileDialog1.FileName
        TextBox3.Text = inp_inf.DirectoryName
        FolderBrowserDialog1.SelectedPath = inp_inf.DirectoryName
        Call enable_cont()

        ' Every new file starts with all 19 channels selected.
        Call btSelall.PerformClick()
        ' Setting the radio would otherwise fire RadioButton1_CheckedChanged and redo the setup
        ' just done.
        Me.dnt_cng = True
        Select Case file_type
            Case 0
                    RadioButton1.Checked = True
            Case 1
                    RadioButton2.Checked = True
            Case 2
                    RadioButton3.Checked = True
        End Select
        Me.dnt_cng = False
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Dim ch_cb(18) As CheckBox 'CheckBox array
        Dim num_blk As Int64 'block/waveform number example:4096'
        Dim num_file As Integer 'file number(data channel) example:19ch*number of time data point'
        Dim k As Integer
        ' Controls stay disabled during the export because Application.DoEvents below lets UI
        ' events run mid-loop. GroupBox3 is handled separately since disable_cont leaves it alone.
        Call disable_cont()
        GroupBox3.Enabled = False
        ch_cb(0) = cb01
        ch_cb(1) = cb02
        ch_cb(2) = cb03
        ch_cb(3) = cb04
        ch_cb(4) = cb05
        ch_cb(5) = cb06
        ch_cb(6) = cb07
        ch_cb(7) = cb08
        ch_cb(8) = cb09
        ch_cb(9) = cb10
        ch_cb(10) = cb11
        ch_cb(11) = cb12
        ch_cb(12) = cb13
        ch_cb(13) = cb14
        ch_cb(14) = cb15
        ch_cb(15) = cb16
        ch_cb(16) = cb17
        ch_cb(17) = cb18
        ch_cb(18) = cb19


        If FolderBrowserDialog1.SelectedPath = "" Then
            MessageBox.Show("Invalied output folder!", "Error")
            Call enable_cont()
            Return
        End If

        ' The range is swapped rather than rejected, so a start of 8 and end of 3 exports blocks 3
        ' to 8.
        If NumericUpDown1.Value > NumericUpDown2.Value Then
            Dim tx As Integer = NumericUpDown1.Value
            NumericUpDown1.Value = NumericUpDown2.Value
            NumericUpDown2.Value = tx
        End If


        Dim blk_dt(Int32.Parse(TextBox2.Text) - 1) As Boolean 'True:output False:masked'
        For i As Integer = 0 To Int32.Parse(TextBox2.Text) - 1
            ' The up-down values are 1-based and i is 0-based. Start 2 and end 4 mark indices 1 to
            ' 3.
            If (NumericUpDown1.Value - 1 <= i) And (NumericUpDown2.Value - 1 >= i) Then
                blk_dt(i) = True
            Else
                blk_dt(i) = False
            End If
        Next
        Dim ch_bl(18) As Boolean 'True:output False:masked'
        For i As Integer = 0 To 18
            If ch_cb(i).Checked = True Then
                ch_bl(i) = True
            Else
                ch_bl(i) = False
            End If
        Next
        Dim t_bl As Integer = 0
        Dim t_cb As Integer = 0
        For i As Integer = 0 To Int32.Parse(TextBox2.Text) - 1
            If blk_dt(i) Then t_bl = t_bl + 1
        Next
        For i As Integer = 0 To 18
            If ch_bl(i) = True Then t_cb = t_cb + 1
        Next
        If t_cb = 0 Then
            MessageBox.Show("Select at least one SSD channel", "Error")
            Call enable_cont()
            Return
        End If
        ' One file per selected block-channel pair, e.g. 10 blocks by 3 channels gives 30.
        ' NumDialog1 shows this count for confirmation.
        num_file = t_bl * t_cb
        Dim ndlg As NumDialog1 = New NumDialog1
        ndlg.file_number = num_file
        ndlg.ShowDialog()
        If (ndlg.DialogResult = System.Windows.Forms.DialogResult.Cancel) Then
            ndlg.Dispose()
            Call enable_cont()
            Return
        End If
        ndlg.Dispose()

        Dim inp_inf As New FileInfo(OpenFileDialog1.FileName)
        Dim fs As New FileStream(OpenFileDialog1.FileName, FileMode.Open, FileAccess.Read)
        Dim sw As StreamWriter
        ' Digit count of the block count, used to zero-pad block numbers in file names so they
        ' sort, e.g. 120 blocks gives 3 digits.
        Dim lnn As Int32 = Int32.Parse(TextBox2.Text).ToString.Length
        Dim dt32bf(3) As Byte
        Dim dt32int As Int32
        ' Values per channel per block. Type 2 shares 8192 but stores its last value in 3 bytes.
        Select Case file_type
            Case 0
                num_blk = 4096
            Case 1
                num_blk = 8192
            Case 2
                num_blk = 8192
        End Select

        Try
            For i As Integer = 0 To Int32.Parse(TextBox2.Text) - 1
                fs.Read(dt32bf, 0, dt32bf.Length)
                ' The file is big-endian. Reversing the bytes lets BitConverter read it correctly
                ' on a little-endian machine.
                Call change_endian(dt32bf)
                dt32int = BitConverter.ToInt32(dt32bf, 0)
                ' Each block begins with its own 0-based index. A mismatch means the layout does
                ' not fit the chosen format, and the Finally block still closes the stream and
                ' re-enables controls.
                If dt32int <> i Then
                    MessageBox.Show("Invalied data file structure!", "Error")
                    Return
                End If
                For j As Integer = 0 To 18
                    If blk_dt(i) And ch_bl(j) Then
                        ' Example name: input "run.dat", channel 5, block 7 of 120 gives
                        ' "run.dat.ch05_n007". An existing file is overwritten.
                        sw = New StreamWriter(FolderBrowserDialog1.SelectedPath + "\" + inp_inf.Name + ".ch" + (String.Format("{0,2:00}", (j + 1))) + "_n" + ((i + 1).ToString.PadLeft(lnn, "0")), False)
                    End If
                    If file_type = 0 Or file_type = 1 Then
                        For k = 0 To num_blk - 1
                            ' Masked blocks and channels are still read so the stream position
                            ' stays aligned with the next channel and block.
                            fs.Read(dt32bf, 0, dt32bf.Length)
                            If blk_dt(i) And ch_bl(j) Then
                                Call change_endian(dt32bf)
                                dt32int = BitConverter.ToInt32(dt32bf, 0)
                                ' Sample index right-aligned in 4 columns, value in 10.
                                sw.WriteLine(String.Format("{0,4:0},{1,10:0}", (k + 1), dt32int))
                            End If
                        Next
                    Else
                        ' Type 2 reads 8191 full values, then one 3-byte item.
                        For k = 0 To num_blk - 2
                            fs.Read(dt32bf, 0, dt32bf.Length)
                            If blk_dt(i) And ch_bl(j) Then
                                Call change_endian(dt32bf)
                                dt32int = BitConverter.ToInt32(dt32bf, 0)
                                sw.WriteLine(String.Format("{0,4:0},{1,10:0}", (k + 1), dt32int))
                            End If
                        Next
                        ' The buffer shrinks to 3 bytes for the trailing item. Its line is written
                        ' with value 0 and index k + 1 = 8192, since k is left at 8191 after the
                        ' loop.
                        ReDim dt32bf(2)
                        fs.Read(dt32bf, 0, dt32bf.Length)
                        If blk_dt(i) And ch_bl(j) Then
                            Call change_endian(dt32bf)
                            dt32int = 0
                            sw.WriteLine(String.Format("{0,4:0},{1,10:0}", (k + 1), dt32int))
                        End If
                        ' Restores the 4-byte buffer for the next channel's values and the next
                        ' block header.
                        ReDim dt32bf(3)
                    End If
                    If blk_dt(i) And ch_bl(j) Then
                        sw.Close()
                    End If

                    ' Approximate bytes consumed so far, matching all_num's units. After a For
                    ' loop, k is one past its last value.
                    cur_num.Text = ((i * num_blk * 19 + j * num_blk + k + 1) * 4).ToString
                    ProgressBar1.Value = (100 * Int64.Parse(cur_num.Text) / Int64.Parse(all_num.Text))
                    ' Repaints the progress bar and label during the long synchronous loop.
                    Application.DoEvents()

                Next
            Next
        Finally
            ' Covers a writer left open when an exception interrupts a channel. The stream is
            ' closed on every exit path.
            If sw IsNot Nothing Then sw.Close()
            fs.Close()
            fs.Dispose()
            Call enable_cont()
        End Try
    End Sub
    Sub enable_cont()
        GroupBox3.Enabled = True
        GroupBox1.Enabled = True
        GroupBox2.Enabled = True
        Button1.Enabled = True
    End Sub
    ''' <summary>
    ''' GroupBox3 is not disabled here, so callers that need it off set it themselves.
    ''' </summary>
    Sub disable_cont()
        GroupBox1.Enabled = False
        GroupBox2.Enabled = False
        Button1.Enabled = False
    End Sub

    ''' <summary>
    ''' Also invoked by btOpen_Click so a freshly opened file has every channel selected.
    ''' </summary>
    Private Sub btSelall_Click(sender As System.Object, e As System.EventArgs) Handles btSelall.Click
        Dim ch_cb(18) As CheckBox
        ch_cb(0) = cb01
        ch_cb(1) = cb02
        ch_cb(2) = cb03
        ch_cb(3) = cb04
        ch_cb(4) = cb05
        ch_cb(5) = cb06
        ch_cb(6) = cb07
        ch_cb(7) = cb08
        ch_cb(8) = cb09
        ch_cb(9) = cb10
        ch_cb(10) = cb11
        ch_cb(11) = cb12
        ch_cb(12) = cb13
        ch_cb(13) = cb14
        ch_cb(14) = cb15
        ch_cb(15) = cb16
        ch_cb(16) = cb17
        ch_cb(17) = cb18
        ch_cb(18) = cb19
        For i As Integer = 0 To 18
            ch_cb(i).Checked = True
        Next
    End Sub

    Private Sub btClr_Click(sender As System.Object, e As System.EventArgs) Handles btClr.Click
        Dim ch_cb(18) As CheckBox
        ch_cb(0) = cb01
        ch_cb(1) = cb02
        ch_cb(2) = cb03
        ch_cb(3) = cb04
        ch_cb(4) = cb05
        ch_cb(5) = cb06
        ch_cb(6) = cb07
        ch_cb(7) = cb08
        ch_cb(8) = cb09
        ch_cb(9) = cb10
        ch_cb(10) = cb11
        ch_cb(11) = cb12
        ch_cb(12) = cb13
        ch_cb(13) = cb14
        ch_cb(14) = cb15
        ch_cb(15) = cb16
        ch_cb(16) = cb17
        ch_cb(17) = cb18
        ch_cb(18) = cb19
        For i As Integer = 0 To 18
            ch_cb(i).Checked = False
        Next
    End Sub

    ''' <summary>
    ''' If the dialog is cancelled, SelectedPath keeps its prior value and TextBox3 just shows it
    ''' again.
    ''' </summary>
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        FolderBrowserDialog1.ShowDialog()
        TextBox3.Text = FolderBrowserDialog1.SelectedPath
    End Sub

    ''' <summary>
    ''' Reverses the array in place, e.g. {1,2,3,4} becomes {4,3,2,1}. outbuf has one spare slot
    ''' because VB array bounds are upper indices, and only Length bytes are copied back.
    ''' </summary>
    Sub change_endian(ByRef inputbytes() As Byte)
        Dim outbuf(inputbytes.Length) As Byte
        For i As Integer = 0 To inputbytes.Length - 1
            outbuf(i) = inputbytes(inputbytes.Length - 1 - i)
        Next
        Array.Copy(outbuf, 0, inputbytes, 0, inputbytes.Length)
    End Sub

    ''' <summary>
    ''' Handles all three buttons, so it fires once per change, including for the button being
    ''' unchecked.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButton1.CheckedChanged, RadioButton2.CheckedChanged, RadioButton3.CheckedChanged
        If (dnt_cng) Then Return
        If RadioButton1.Checked = True Then
            file_type = 0
        ElseIf RadioButton2.Checked Then
            file_type = 1
        Else
            file_type = 2
        End If
        ' Repeats btOpen_Click's setup for the chosen format but skips the size check and the
        ' warning, so any remainder is silently truncated.
        Dim inp_inf As New FileInfo(OpenFileDialog1.FileName)
        Dim tn As Int64
        Select Case file_type 'type select'
            Case 0
                tn = Math.Truncate(inp_inf.Length / 311300)
            Case 1
                tn = Math.Truncate(inp_inf.Length / 622596)
            Case 2
                tn = Math.Truncate(inp_inf.Length / 622577)
        End Select
        TextBox2.Text = tn.ToString

        Select Case file_type
            Case 0
                all_num.Text = (tn * 19 * 4096 * 4).ToString
            Case 1
                all_num.Text = (tn * 19 * 8192 * 4).ToString
            Case 2
                all_num.Text = (tn * 622573).ToString
        End Select

        cur_num.Text = "0"
        ProgressBar1.Value = 0

        NumericUpDown1.Maximum = tn
        NumericUpDown2.Maximum = tn
        NumericUpDown1.Value = Math.Min(1, tn)
        NumericUpDown2.Value = tn
    End Sub
End Class
