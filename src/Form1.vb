' READS THE MAIL CLIENT'S PER-ACCOUNT BLOCKED-SENDER ENTRIES FROM HKEY_CURRENT_USER INTO LISTBOX2,
' LETS THE USER ADD, EDIT, REMOVE, IMPORT AND EXPORT ADDRESSES, AND WRITES THE WHOLE LIST BACK TO
' EACH ACCOUNT. ON THE FIRST LOAD IT ALSO SAVES EACH ACCOUNT'S ORIGINAL LIST AS A .REG FILE SO
' BUTTON2 CAN RE-IMPORT IT LATER. LISTBOX5 HOLDS THE ACCOUNT NAMES, LISTBOX2 THE ADDRESSES AND
' LISTBOX6 THE NUMBERED SUBKEY NAMES THAT MATCH LISTBOX2 BY INDEX. LISTBOX1, 3, 4 AND 7 ARE WORK
' LISTS. THE EDITING HANDLERS REBUILD LISTBOX6 AFTER CHANGING LISTBOX2, MOSTLY THROUGH
' REFRESHLIST, AND BUTTON3'S WRITE-BACK RELIES ON THAT ALIGNMENT.
Imports Microsoft.Win32

Public Class Form1

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            ' THE DEFAULT FOLDER IS THE ONLY MARK OF AN EARLIER BACKUP, SO DELETING IT MAKES THE
            ' NEXT LOAD EXPORT THE CURRENT LISTS AGAIN.
            If System.IO.Directory.Exists(Application.StartupPath & "\Default") Then

                CopyRegBranch() 'THE DEFAULT BLOCKED LIST DOES NOT NEED TO BE EXPORTED AGAIN. GO OUT AND LOAD IT.

            Else

                Me.Cursor = Cursors.WaitCursor
                CopyRegBranch() 'IF THERE IS NO BACKED UP DEFAULT AND THIS IS THE FIRST TIME LOADING THE APP, MAKE A BACK UP.
                System.IO.Directory.CreateDirectory(Application.StartupPath & "\Default") 'FOR SAFE KEEPING, MAKE A DIRECOTRY AND SAVE THE ORIGINAL BLOCKED LIST EXPORTS.
                System.Threading.Thread.Sleep(1000)
                ' BACKUP NEEDS COPYREGBRANCH TO HAVE FILLED LISTBOX5 AND NEEDS THE FOLDER TO
                ' EXIST, HENCE THIS ORDER. IF BACKUP FAILS, IT REMOVES THE FOLDER AND RETHROWS TO
                ' THE CATCH BELOW.
                backup()
                MsgBox("A Backup of your default list has been generated")  'NOTIFY THE USER THAT THIS IS NOW SAFE

            End If
        Catch ex As Exception
            MsgBox("Error Generating List")
        End Try

    End Sub

    ''' <summary>
    ''' EXPORTS EACH ACCOUNT'S BLOCK SENDERS LIST KEY TO DEFAULT\&lt;ACCOUNT&gt;.REG BESIDE THE PROGRAM
    ''' WITH REGEDIT /E. PROCESS.START DOES NOT WAIT FOR REGEDIT TO FINISH. IF REGEDIT CAN'T BE STARTED,
    ''' THE DEFAULT FOLDER GOES AGAIN, SO THE NEXT LOAD RETRIES, AND THE ERROR GOES TO THE CALLER.
    ''' </summary>
    Sub backup()
        Dim RegEdit As String = "C:\windows\regedit.exe"
        Try

            For Each account As String In ListBox5.Items

                If RegEdit IsNot Nothing Then

                    ' FOR AN ACCOUNT NAMED ABC THIS WRITES DEFAULT\ABC.REG HOLDING THAT ACCOUNT'S
                    ' LIST KEY. CHR(34) QUOTES BOTH ARGUMENTS SO PATHS WITH SPACES STAY WHOLE.
                    Process.Start(RegEdit, "/e " & Chr(34) & Application.StartupPath & "\Default\" & account & ".reg" & Chr(34) & " " & Chr(34) & "HKEY_CURRENT_USER\Software\Microsoft\Windows Live Mail\PerPassportSettings\" & account & "\Junk Mail\Block Senders List" & Chr(34))
                    ' PUTS BACK THE NORMAL CURSOR AFTER THE WAIT CURSOR THAT FORM1_LOAD SET.
                    Me.Cursor = Cursors.Default

                End If
            Next

        Catch ex As Exception
            System.IO.Directory.Delete(Application.StartupPath & "\Default", True)
            Throw
        End Try

    End Sub

    Private Sub CopyRegBranch()
        Dim listPath As String
        Dim listKey As RegistryKey
        Dim entryName As String
        Dim entryKey As RegistryKey
        Try

            ' OPENED READ-ONLY. NOTHING MEANS THE KEY IS ABSENT, WHICH IS REPORTED RATHER THAN
            ' THROWN.
            Dim mailKey As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows Live Mail")

            If mailKey Is Nothing Then

                MsgBox("It appears that you may not have Windows Live Mail installed or you do not have a list of Blocked Senders, yet.")


            Else
                Try

                    ' IF THIS KEY IS MISSING, ACCOUNTSKEY IS NOTHING AND THE LOOP THROWS INTO THE CATCH
                    ' BELOW.
                    Dim accountsKey As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows Live Mail\PerPassportSettings")


                    ' EACH SUBKEY NAME UNDER PERPASSPORTSETTINGS IS TREATED AS AN ACCOUNT.
                    ' LISTBOX1 AND LISTBOX5 GET ONE ITEM PER NAME IN THE SAME ORDER, SO INDEX N
                    ' MATCHES IN BOTH.
                    For Each account As String In accountsKey.GetSubKeyNames()
                        ListBox1.Items.Add("Software\Microsoft\Windows Live Mail\PerPassportSettings\" & account & "\Junk Mail\Block Senders List")
                        ListBox5.Items.Add(account)
                    Next

                    ' THE FIRST NAME IS DROPPED FROM BOTH LISTS TOGETHER SO THEY STAY ALIGNED.
                    ' WITH NO SUBKEYS, ITEM(0) THROWS AND THE INNER CATCH REPORTS IT.
                    ListBox5.Items.Remove(ListBox5.Items.Item(0))
                    ListBox1.Items.Remove(ListBox1.Items.Item(0))


                    For Each listPath In ListBox1.Items
                        ' OPENED WRITABLE. AN ACCOUNT WITHOUT A LIST GIVES NOTHING AND IS SKIPPED,
                        ' SO LISTBOX3 CAN BE SHORTER THAN LISTBOX1.
                        listKey = My.Computer.Registry.CurrentUser.OpenSubKey(listPath, True)
                        If Not listKey Is Nothing Then
                            ListBox3.Items.Add(listKey)
                        End If
                    Next
                    For Each listKey In ListBox3.Items

                        ' EACH SUBKEY OF A LIST IS ONE ENTRY WHOSE EXCEPTION VALUE IS THE BLOCKED
                        ' ADDRESS. ADDRESSES FROM ALL ACCOUNTS ARE MERGED INTO ONE LISTBOX2.
                        For Each entryName In listKey.GetSubKeyNames
                            ListBox4.Items.Add(entryName)
                            entryKey = listKey.OpenSubKey(entryName)
                            ListBox2.Items.Add(entryKey.GetValue("Exception"))
                            entryKey.Close()
                            ' LISTBOX4 ONLY EVER HOLDS THE CURRENT NAME, SO IT IS EMPTY AGAIN WHEN
                            ' REFRESHLIST REUSES IT FOR NUMBERING.
                            ListBox4.Items.Clear()
                        Next
                        listKey.Close()

                    Next

                    ' SORTS, DROPS ADDRESSES FOUND IN MORE THAN ONE ACCOUNT, AND NUMBERS THE REST
                    ' FOR BUTTON3.
                    refreshlist()

                Catch ex As Exception
                    MsgBox("Error locating Blocked Senders List")
                End Try
            End If

        Catch ex As Exception
            MsgBox("Error locating locations for ID's")
        End Try

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try

            ' LISTBOX2 ALLOWS MULTIPLE SELECTION. THE SELECTED ITEMS ARE TAKEN BEFORE ANY IS REMOVED:
            ' MONO'S LISTBOX DOES NOT MOVE THE OTHER SELECTED INDICES DOWN WHEN AN ITEM GOES.
            For Each selected As Object In ListBox2.SelectedItems.Cast(Of Object)().ToArray()

                ListBox2.Items.Remove(selected)

            Next

            ListBox4.Items.Clear()
            ListBox6.Items.Clear()
            Dim entryCount As Integer = ListBox2.Items.Count

            For i = 0 To entryCount - 1

                ' EACH NAME IS "0000000" FOLLOWED BY THE INDEX: 3 GIVES 00000003 AND 12 GIVES
                ' 000000012.
                ListBox4.Items.Add("0000000" & i)

            Next

            For Each paddedIndex As String In ListBox4.Items

                ' THE STRING IS CONVERTED TO A NUMBER FOR THIS COMPARISON. FROM 10 UP, THE FIRST
                ' ZERO IS CUT, SO 000000012 BECOMES 00000012 AND INDICES 0 TO 99 ALL GIVE EIGHT
                ' DIGITS.
                If paddedIndex > 9 Then
                    ListBox6.Items.Add(paddedIndex.Substring(1))

                Else


                    ListBox6.Items.Add(paddedIndex)

                End If

            Next

        Catch ex As Exception

        End Try

        ' OUTSIDE THE TRY, SO THE COUNT IS SHOWN EVEN IF RENUMBERING FAILS.
        Label1.Text = "  Total Blocked Senders Found: " & ListBox2.Items.Count

    End Sub


    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Try

            ' A RELATIVE NAME, SO THE FILE LANDS IN THE CURRENT WORKING DIRECTORY. TRUE MEANS
            ' APPEND, SO A REPEATED EXPORT ADDS TO THE EARLIER ONE INSTEAD OF REPLACING IT.
            Using sw As New System.IO.StreamWriter("Exported.txt", True)

                For Each address As String In ListBox2.Items
                    sw.WriteLine(address)
                Next

            End Using
        Catch ex As Exception
            MsgBox("Could not create Export List")
        End Try

    End Sub


    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ofd.InitialDirectory = "./"
        ofd.FileName = ""
        ofd.Filter = "Text Files (*.txt) | *.txt"
        If ofd.ShowDialog() <> DialogResult.OK Then Exit Sub

        Dim reader As New System.IO.StreamReader(ofd.FileName)
        Label2.Text = ofd.FileName
        Dim content As String = reader.ReadToEnd()
        ' LINES END IN CR LF (WINDOWS) OR IN LF ALONE.
        Dim lines() As String = content.Split({vbCrLf, vbLf}, StringSplitOptions.None)

        If reader IsNot Nothing Then

            ListBox2.Items.AddRange(lines)
            reader.Close()
        End If
        ' SETTING SORTED REORDERS THE ITEMS, SO INDEX 0 BELOW IS WHATEVER SORTS FIRST.
        ListBox2.Sorted = True
        If Label2.Text.Contains("Exported.txt") Then
            ' A FILE WRITTEN BY BUTTON5 ENDS EVERY LINE, SO THE SPLIT LEAVES A TRAILING EMPTY
            ' STRING. IT SORTS FIRST AND IS REMOVED HERE.
            ListBox2.Items.RemoveAt(0)

        End If
        ' FILTERLIST STRIPS THE LEADING @ FROM IMPORTED DOMAIN ENTRIES. REFRESHLIST THEN REMOVES
        ' DUPLICATES AND RENUMBERS.
        filterlist()

    End Sub


    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        ' AN ACCOUNT WITH NO LIST TO DELETE DOES NOT STOP THE DELETES FOR THE LATER ACCOUNTS.
        For Each account As String In ListBox5.Items

            Try
                ' DELETING FIRST MATTERS BECAUSE A .REG IMPORT ONLY ADDS OR OVERWRITES. ENTRIES
                ' BLOCKED SINCE THE BACKUP WOULD OTHERWISE SURVIVE THE RESTORE.
                Dim junkMailKey As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows Live Mail\PerPassportSettings\" & account & "\Junk Mail", True)
                junkMailKey.DeleteSubKeyTree("Block Senders List")
                junkMailKey.Close()

            Catch ex As Exception

            End Try
        Next

        Try

            For Each account As String In ListBox5.Items

                Dim arguments As String = "/s " & Chr(34) & Application.StartupPath & "\Default\" & account & ".reg" & Chr(34)
                ' /S IMPORTS WITHOUT A PROMPT. IF REGEDIT CANNOT BE STARTED, THE LOOP ENDS AND THE
                ' LATER ACCOUNTS ARE NOT RESTORED.
                Process.Start("regedit.exe", arguments).WaitForExit()


            Next

        Catch ex As Exception

            MsgBox("Error setting Default List")

        End Try

        MsgBox("Backup Restored")


        ' COPYREGBRANCH ONLY APPENDS, SO THESE LISTS ARE EMPTIED FIRST TO AVOID DOUBLED ACCOUNTS
        ' AND ADDRESSES. REFRESHLIST REBUILDS LISTBOX6.
        ListBox1.Items.Clear()
        ListBox2.Items.Clear()
        ListBox3.Items.Clear()
        ListBox4.Items.Clear()
        ListBox5.Items.Clear()

        ' EACH REGEDIT /S IMPORT WAS WAITED FOR ABOVE, SO THE RE-READ BELOW SEES THE RESTORED LISTS.
        CopyRegBranch()

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Application.Exit()
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Try
            If TextBox1.Text = "" Then Exit Sub

            ' ONLY A LEADING @ AFTER TRIMMING IS STRIPPED, SO " @domain" IS STORED AS "domain".
            ' OTHER INPUT IS ADDED AS TYPED, UNTRIMMED.
            If TextBox1.Text.Trim.StartsWith("@") Then

                TextBox1.Text = TextBox1.Text.Trim.Remove(0, 1)
                ListBox2.Items.Add(TextBox1.Text)
                TextBox1.Text = ""
                ListBox2.Sorted = True
                ' DROPS THE NEW ITEM AGAIN IF THE SAME ADDRESS IS ALREADY LISTED, AND RENUMBERS.
                refreshlist()
            Else

                ListBox2.Items.Add(TextBox1.Text)
                TextBox1.Text = ""
                ListBox2.Sorted = True
                refreshlist()

            End If

        Catch ex As Exception
            MsgBox("Error adding address to the list")

        End Try
    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        Try
            ' THIS REPEATS BUTTON7'S ADD.
            If Not e.KeyCode = Keys.Enter Then Exit Sub

            If TextBox1.Text = "" Then Exit Sub

            If TextBox1.Text.Trim.StartsWith("@") Then

                TextBox1.Text = TextBox1.Text.Trim.Remove(0, 1)
                ListBox2.Items.Add(TextBox1.Text)
                TextBox1.Text = ""
                ListBox2.Sorted = True
                refreshlist()
            Else

                ListBox2.Items.Add(TextBox1.Text)
                TextBox1.Text = ""
                ListBox2.Sorted = True
                refreshlist()

            End If

        Catch ex As Exception
            MsgBox("Error adding address to the list")

        End Try
    End Sub

    Private Sub ListBox2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox2.DoubleClick
        Try
            ' A REMOVAL KEEPS THE LIST SORTED AND FREE OF DUPLICATES, SO ONLY THE NUMBERING IS
            ' REBUILT HERE.
            ListBox2.Items.Remove(ListBox2.SelectedItem)
            ListBox2.Refresh()
            ListBox4.Items.Clear()
            ListBox6.Items.Clear()
            Dim entryCount As Integer = ListBox2.Items.Count

            For i = 0 To entryCount - 1

                ListBox4.Items.Add("0000000" & i)

            Next
            For Each paddedIndex As String In ListBox4.Items

                If paddedIndex > 9 Then
                    ListBox6.Items.Add(paddedIndex.Substring(1))

                Else


                    ListBox6.Items.Add(paddedIndex)

                End If

            Next
        Catch ex As Exception

        End Try
        Label1.Text = "  Total Blocked Senders Found: " & ListBox2.Items.Count
    End Sub

    ''' <summary>
    ''' REPLACES EVERY ACCOUNT'S BLOCK SENDERS LIST WITH LISTBOX2. AN ACCOUNT WITH NO LIST TO DELETE
    ''' DOES NOT STOP THE DELETE LOOP FOR THE LATER ACCOUNTS, AND THE WRITE LOOP STILL RUNS.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        Dim account As String
        Dim junkMailKey As RegistryKey


        For Each account In ListBox5.Items

            Try
                junkMailKey = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows Live Mail\PerPassportSettings\" & account & "\Junk Mail", True)
                junkMailKey.DeleteSubKeyTree("Block Senders List")
                junkMailKey.Close()

            Catch ex As Exception

            End Try
        Next

        Try


            For Each account In ListBox5.Items

                ' SETVALUE CREATES THE LIST KEY AND ANY MISSING PARENTS, WITH AN EMPTY DEFAULT
                ' VALUE, SO THE KEY EXISTS EVEN WHEN LISTBOX2 IS EMPTY.
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows Live Mail\PerPassportSettings\" & account & "\Junk Mail\Block Senders List", "", "")

                For i = 0 To ListBox2.Items.Count - 1


                    ' ADDRESS I GOES UNDER SUBKEY LISTBOX6(I), SO THE THIRD ADDRESS LANDS IN
                    ' 00000002 AS ITS EXCEPTION VALUE. EACH ACCOUNT GETS THE SAME LIST.
                    My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows Live Mail\PerPassportSettings\" & account & "\Junk Mail\Block Senders List\" & ListBox6.Items(i), "Exception", ListBox2.Items(i))
                    ' THE INTEGER 1 IS STORED AS A DWORD.
                    My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows Live Mail\PerPassportSettings\" & account & "\Junk Mail\Block Senders List\" & ListBox6.Items(i), "Flags", 1)

                Next

            Next

        Catch ex As Exception
            MsgBox("Error Generating Blocked List")
        End Try

    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Try
            ' ADDING THE TEXT AND THEN REMOVING THE SELECTED ITEM REPLACES THE ENTRY THAT
            ' SELECTEDINDEXCHANGED COPIED INTO TEXTBOX1.
            ListBox2.Items.Add(TextBox1.Text)
            TextBox1.Text = ""
            ListBox2.Items.Remove(ListBox2.SelectedItem)
            refreshlist()
        Catch ex As Exception
            MsgBox("Error adding address to the list")
        End Try

    End Sub

    Sub filterlist()
        Dim lastAtEntry As String

        ' EACH PASS STRIPS AT MOST ONE @ ENTRY, SO ONE PASS PER STARTING ITEM IS ENOUGH FOR ALL OF
        ' THEM.
        For a = 0 To ListBox2.Items.Count - 1

            lastAtEntry = Nothing

            ' EACH PASS COPIES EVERY PLAIN ENTRY INTO LISTBOX7 AGAIN AND KEEPS THE LAST @ ENTRY
            ' SEEN. FOR {"@x", "y"}, LISTBOX7 ENDS AS {"y", "x", "y"}.
            For Each entry As String In ListBox2.Items

                If entry.Trim.StartsWith("@") Then

                    lastAtEntry = entry

                Else
                    ListBox7.Items.Add(entry)

                End If

            Next
            If lastAtEntry IsNot Nothing Then
                ListBox7.Items.Add(lastAtEntry.Trim.Remove(0, 1))
                ' REMOVED FROM LISTBOX2 SO THE NEXT PASS FINDS A DIFFERENT @ ENTRY.
                ListBox2.Items.Remove(lastAtEntry)
            End If
        Next
        ' LISTBOX7'S REPEATED COPIES GO BACK INTO LISTBOX2. THE REFRESHLIST CALL BELOW MUST FOLLOW
        ' TO COLLAPSE THEM, SO {"@x", "y"} ENDS AS {"x", "y"}.
        For Each entry As String In ListBox7.Items
            ListBox2.Items.Add(entry)
        Next
        ListBox7.Items.Clear()

        refreshlist()
    End Sub

    Sub refreshlist()
        Try

            ListBox2.Sorted = True
            Dim count As Integer = ListBox2.Items.Count


            If count > 1 Then

                ' AFTER SORTING, DUPLICATES SIT NEXT TO EACH OTHER, SO EACH ITEM IS COMPARED ONLY
                ' WITH THE LAST ONE KEPT ABOVE IT.
                Dim previous As String = ListBox2.Items(count - 1)

                ' WALKING BACKWARD MEANS REMOVEAT NEVER SHIFTS AN ITEM NOT YET VISITED. FOR {"a",
                ' "a", "b"}, INDEX 1 BECOMES THE NEW PREVIOUS AND INDEX 0 IS REMOVED, LEAVING
                ' {"a", "b"}.
                For a = count - 2 To 0 Step -1

                    If ListBox2.Items(a) = previous Then

                        ListBox2.Items.RemoveAt(a)

                    Else

                        previous = ListBox2.Items(a)

                    End If

                Next

            End If

            ListBox2.Refresh()
            ListBox4.Items.Clear()
            ListBox6.Items.Clear()
            ' LISTBOX6 HOLDS ONE SUBKEY NAME PER ADDRESS, ALIGNED BY INDEX WITH LISTBOX2. BUTTON3
            ' WRITES LISTBOX2(I) UNDER LISTBOX6(I), SO THIS MUST RUN AFTER EVERY CHANGE TO
            ' LISTBOX2.
            Dim entryCount As Integer = ListBox2.Items.Count

            For i = 0 To entryCount - 1

                ListBox4.Items.Add("0000000" & i)

            Next

            For Each paddedIndex As String In ListBox4.Items

                If paddedIndex > 9 Then
                    ListBox6.Items.Add(paddedIndex.Substring(1))

                Else


                    ListBox6.Items.Add(paddedIndex)

                End If

            Next

        Catch ex As Exception
        End Try

        ' OUTSIDE THE TRY, SO THE LABEL SHOWS THE CURRENT COUNT EVEN WHEN A STEP ABOVE THROWS.
        Label1.Text = "  Total Blocked Senders Found: " & ListBox2.Items.Count

    End Sub

    Private Sub ListBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox2.SelectedIndexChanged
        ' FILLS TEXTBOX1 WITH THE SELECTED ADDRESS SO BUTTON8 CAN REPLACE IT WITH THE EDITED TEXT.
        TextBox1.Text = ListBox2.SelectedItem
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        ' HANDS A WEB ADDRESS TO PROCESS.START TO OPEN. PICTUREBOX1 DOES THE SAME WITH A LONGER
        ' ADDRESS.
        Process.Start("http://www.toolmaker.example")
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Process.Start("https://www.paypal.com/cgi-bin/webscr?cmd=_donations&business=donations@toolmaker.example&item_name=Image//www.paypal.com/cgi-bin/webscr?cmd=_donations&business=donations@toolmaker.example&item_name=WLM Blocked Sender Tool Donation Page    Thank You for your Contribution&&no_shipping=0&no_note=0&currency_code=USD&lc=US&bn=PP%2dDonationsBF&charset=UTF%2d8")
    End Sub


End Class
