Imports System.IO

Public Class autoSpotGUI

    Dim totNum, minSize, maxSize, fuzz, texture As Integer
    Dim colorBall As Integer
    Dim bList() As String
    Dim baseBall, n, fSize As Integer
    Dim random As New Random()
    Dim xCoord, yCoord, zCoord As Double
    Dim fixedLineWritten As Boolean

    Private Sub goButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles goButton.Click
        Try
            'If user inputs correct values then proceeds with code as if it was not in "Try" brackets
            n = 0
            fixedLineWritten = False

            'Clearing box to allow new code to be generated
            outCodeBox.Text = ""

            'Reads values from GUI textboxes. Everything here comes before "Catch".
            colorBall = colorTextBox.Text
            texture = textureBox.Text
            fuzz = fuzzBox.Text
            maxSize = maxSizeBox.Text
            minSize = minSizeBox.Text
            ' Each conversion that fails stops the remaining reads, and after the message
            ' nothing is generated.
            totNum = totNumBox.Text
            ' Only single spaces separate entries. Line breaks typed in the multiline box stay
            ' inside an entry.
            bList = ballNumsBox.Text.Split(" "c)

        Catch ex As System.Exception When TypeOf ex Is System.InvalidCastException Or TypeOf ex Is System.OverflowException
            'Error will appear if characters, or a number too large, are entered in numerals-only textboxes
            MessageBox.Show("Please make sure you have entered numbers," + Chr(13) + Chr(10) + "and have not included letters or spaces.")
            Exit Sub
        End Try


        ' The loop runs to bList.Length inclusive, so its last pass reads past the list and the
        ' IndexOutOfRangeException is ignored.
        Try
            'This code runs through the whole ballNumsBox and writes code to the outCodeBox
            'Number of times is determined by how many paintball numbers are entered in the ballNumsBox
            'There is a "For n" loop nested in the "For i" loop
            For i = 0 To bList.Length Step 1

                ' baseBall is an Integer, so a non-numeric or too large entry in bList throws
                ' InvalidCastException or OverflowException, and that handler skips the entry by
                ' advancing n. Two spaces in a row produce an empty entry, which is skipped the same way.
                Try

                    'This code repeats the total number of times each paintball is to be produced
                    'Number of times is determined by what is entered into the Total Number of Paintballs
                    baseBall = bList(n)
                    ' A totNum of zero or less writes no lines for this ball.
                    For n2 = 0 To totNum - 1 Step 1

                        'If user enters different sizes, this random number generator will create a random number between those sizes
                        If (minSize <> maxSize) Then
                            ' Random.Next excludes the upper bound, so sizes run from minSize to
                            ' maxSize - 1. For example, min 5 and max 8 give 5, 6 or 7. If minSize
                            ' > maxSize it throws ArgumentOutOfRangeException, which the
                            ' ArgumentException handler below catches.
                            fSize = random.Next(minSize, maxSize)
                        End If

                        'If user enters the same sizes, then all paintballs will have that exact size entered.
                        If (minSize = maxSize) Then
                            fSize = minSize
                        End If

                        'Random number generating process to generate new x y z positions.
                        'This code creates the random number 2x - 1 (places the paintballs around 0,0,0)
                        xCoord = (2 * (random.NextDouble()) - 1)
                        ' 2 * NextDouble() - 1 maps [0, 1) to [-1, 1). For example, 0.25 gives
                        ' -0.5 and 0.9 gives 0.8.
                        yCoord = (2 * (random.NextDouble()) - 1)
                        zCoord = (2 * (random.NextDouble()) - 1)

                        'Writes to the textbox code for each individual paintball until the total number of paintballs are complete.
                        outCodeBox.AppendText(baseBall & ",   " & fSize & ",   " & xCoord.ToString(Globalization.CultureInfo.InvariantCulture) & ",   " & yCoord.ToString(Globalization.CultureInfo.InvariantCulture) & ",   " & zCoord.ToString(Globalization.CultureInfo.InvariantCulture) & ",   " & colorBall & ",   -1,   " & fuzz & ",   -1,   -1,   " & texture & ",   0" & Chr(13) & Chr(10))

                        'Uses fixed coordinates to center the additional (flattened) paintballs
                        If (n > 0 And fixedLineWritten = False) Then
                            ' This extra fixed-position line needs n > 0 and fixedLineWritten False, so it
                            ' can only be written from the second ball onward.
                            If (minSize <> maxSize) Then
                                fSize = random.Next(minSize, maxSize)
                            End If

                            'If user enters the same sizes, then all paintballs will have that exact size entered.
                            If (minSize = maxSize) Then
                                fSize = minSize
                            End If

                            'Locks the paintballs into a fixed position
                            xCoord = -0.305198913377564
                            yCoord = 0.432298845232845
                            zCoord = -0.80619885960912

                            'Writes to the textbox code for each individual paintball until the total number of paintballs are complete.
                            outCodeBox.AppendText(baseBall & ",   " & fSize & ",   " & xCoord.ToString(Globalization.CultureInfo.InvariantCulture) & ",   " & yCoord.ToString(Globalization.CultureInfo.InvariantCulture) & ",   " & zCoord.ToString(Globalization.CultureInfo.InvariantCulture) & ",   " & colorBall & ",   -1,   " & fuzz & ",   -1,   -1,   " & texture & ",   0" & Chr(13) & Chr(10))
                            ' fixedLineWritten is set back to False at each click, so the block above writes
                            ' its line at most once per click.
                            fixedLineWritten = True
                        End If

                        If bList.Length = 1 And n > 4 Then
                            If (minSize <> maxSize) Then
                                fSize = random.Next(minSize, maxSize)
                            End If

                            'If user enters the same sizes, then all paintballs will have that exact size entered.
                            If (minSize = maxSize) Then
                                fSize = minSize
                            End If

                            'Locks the paintballs into a fixed position
                            xCoord = -0.305198913377564
                            yCoord = 0.432298845232845
                            zCoord = -0.80619885960912

                            'Writes to the textbox code for each individual paintball until the total number of paintballs are complete.
                            outCodeBox.AppendText(baseBall & ",   " & fSize & ",   " & xCoord.ToString(Globalization.CultureInfo.InvariantCulture) & ",   " & yCoord.ToString(Globalization.CultureInfo.InvariantCulture) & ",   " & zCoord.ToString(Globalization.CultureInfo.InvariantCulture) & ",   " & colorBall & ",   -1,   " & fuzz & ",   -1,   -1,   " & texture & ",   0" & Chr(13) & Chr(10))
                            fixedLineWritten = True
                        End If


                    Next

                    ' n indexes bList separately from i. It moves on only after all copies of a
                    ' ball are written, so it always points at the next ball number.
                    n = n + 1
                Catch ex As System.IndexOutOfRangeException
                    'Nothing
                Catch ex As System.Exception When TypeOf ex Is System.InvalidCastException Or TypeOf ex Is System.OverflowException
                    n = n + 1
                Catch ex As System.ArgumentException
                    'Error will appear if the minimum size is larger than the maximum size
                    MessageBox.Show("Please make sure the minimum paintball size is" + Chr(13) + Chr(10) + "smaller than the maximum size.")
                    Exit Sub
                End Try

            Next
        Catch ex As System.NullReferenceException
            'Nothing
        End Try
    End Sub

    Private Sub ResetFormToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'Clears the textbox writing area if user selects "reset" from menu
        totNumBox.Text = ""
        colorTextBox.Text = ""
        minSizeBox.Text = ""
        maxSizeBox.Text = ""
        textureBox.Text = ""
        fuzzBox.Text = ""
        ballNumsBox.Text = ""
        outCodeBox.Text = ""
    End Sub

    Private Sub CreditsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreditsToolStripMenuItem.Click
        'Displays credits information if credits tab is selected
        MessageBox.Show("My thanks go out to:" + Chr(13) + Chr(10) + "Alpha, Bravo, Charlie, Delta, Echo, Foxtrot, Golf," + Chr(13) + Chr(10) + "Hotel, India, Juliet, Kilo, and Lima." + Chr(13) + Chr(10) + "Without your help debugging and testing the program," + Chr(13) + Chr(10) + "my idea and dream never would have come true." + Chr(13) + Chr(10) + Chr(13) + Chr(10) + "I would also like to thank those who supported me" + Chr(13) + Chr(10) + "by sending me advice, love, critiques, and ideas." + Chr(13) + Chr(10) + Chr(13) + Chr(10) + "I made this program for you.")
    End Sub

    Private Sub ContactInfoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContactInfoToolStripMenuItem.Click
        'Displays contact information if contact info tab is selected
        MessageBox.Show("You can reach me at -" + Chr(13) + Chr(10) + "RKC, SS, PKC, PCG: Paintbox or PaintboxPal" + Chr(13) + Chr(10) + "AIM: PaintboxPal" + Chr(13) + Chr(10) + "E-mail: paintbox@mail.example" + Chr(13) + Chr(10) + "Web Site: http://paintbox.example/")
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub resetButt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles resetButt.Click
        'Clears the textbox writing area if user selects "reset" button
        totNumBox.Text = ""
        colorTextBox.Text = ""
        minSizeBox.Text = ""
        maxSizeBox.Text = ""
        textureBox.Text = ""
        fuzzBox.Text = ""
        ballNumsBox.Text = ""
        outCodeBox.Text = ""
    End Sub

    Private Sub SaveCodeToFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveCodeToFileToolStripMenuItem.Click
        'Open a save dialog box to save generated spots to a file
        With SaveFileDialog1
            .FileName = "spots.txt"
            .Title = "Save The Generated Paintballs"
            .Filter = "Text Files (*.txt)|*.txt| All Files (*.*)|*.*"
        End With

        Dim SaveResult As DialogResult = SaveFileDialog1.ShowDialog()
        ' Cancelling the dialog writes nothing.
        If SaveResult = Windows.Forms.DialogResult.OK Then
            ' False overwrites an existing file instead of appending to it.
            Dim writer As New StreamWriter(SaveFileDialog1.FileName, False)
            writer.Write(outCodeBox.Text)
            writer.Close()
        End If
    End Sub

End Class
