''' <summary>
''' Dialog that creates or edits one saved search (a "virtual folder") held as a row of
''' DSP.DTSearch, keyed by its full path. It offers three condition groups and one more OR/AND pair
''' that joins them. Each group has a column caption chosen in a combo box, a list of words built
''' from a text box, and its own OR/AND radio pair, and its controls stay disabled until its combo
''' holds a caption. The caller sets Pshrモード, PstrFullPath and PstrName before showing the dialog.
''' Load reads the existing row in edit mode; OK_Button_Click checks the name, writes or adds the
''' row, moves rows under a renamed path and returns the new path in PstrFullPath. Word lists are
''' stored as comma-joined strings built by F_WORD_CREATE and split again in Load.
''' </summary>
Public Class Frm0010SEARCH

    '仮想フォルダp
    Public PstrFullPath As String = ""
    '仮想フォルダp
    Public PstrName As String = ""
    '0：新規登録ー1：修正
    Public Pshrモード As Short = 0

    ''' <summary>
    ''' Joins the list items in order with commas and no spaces: items "a" and "b" give "a,b", one
    ''' item gives itself, and an empty list gives an empty string.
    ''' </summary>
    Private Function F_WORD_CREATE(ByVal lstListbox As System.Windows.Forms.ListBox) As String

        Dim strSEARCH_WORD As String

        strSEARCH_WORD = String.Empty

        For Each strLikeWord As String In lstListbox.Items

            ' A separator is added only after the first word, so the result neither starts nor
            ' ends with a comma.
            If strSEARCH_WORD.Equals(String.Empty) = False Then
                strSEARCH_WORD = strSEARCH_WORD & ","
            End If

            strSEARCH_WORD = strSEARCH_WORD & strLikeWord
        Next


        Return strSEARCH_WORD

    End Function

    ''' <summary>
    ''' Shared by the Add buttons and by Enter in the word boxes. The box's text is moved into its
    ''' group's list unless the text is empty or already in the list.
    ''' </summary>
    Private Sub S_ITEM_Add(ByVal objSender As Object)

        Dim strName As String = String.Empty
        Dim btnButton As System.Windows.Forms.Button = Nothing
        Dim txtTextBox As System.Windows.Forms.TextBox = Nothing

        If objSender.GetType().ToString() = GetType(System.Windows.Forms.Button).ToString Then
            btnButton = objSender
            strName = btnButton.Name

        ElseIf objSender.GetType().ToString() = GetType(System.Windows.Forms.TextBox).ToString Then
            txtTextBox = objSender
            strName = txtTextBox.Name

        End If


        Dim txtSearchBox As System.Windows.Forms.TextBox = Nothing
        Dim cmbComboBox As System.Windows.Forms.ComboBox = Nothing
        Dim lstListBox As System.Windows.Forms.ListBox = Nothing
        Dim rdoSearch00 As System.Windows.Forms.RadioButton = Nothing
        Dim rdoSearch01 As System.Windows.Forms.RadioButton = Nothing

        ' The sender's name picks the group: a button and a text box with the same digit share one
        ' list.
        Select Case objSender.Name
            Case "Button1", "TextBox1"
                txtSearchBox = TextBox1
                cmbComboBox = ComboBox1
                lstListBox = ListBox1
                rdoSearch00 = RadioButton1
                rdoSearch01 = RadioButton2
            Case "Button2", "TextBox2"
                txtSearchBox = TextBox2
                cmbComboBox = ComboBox2
                lstListBox = ListBox2
                rdoSearch00 = RadioButton4
                rdoSearch01 = RadioButton3
            Case "Button3", "TextBox3"
                txtSearchBox = TextBox3
                cmbComboBox = ComboBox3
                lstListBox = ListBox3
                rdoSearch00 = RadioButton6
                rdoSearch01 = RadioButton5
        End Select

        '未入力チェック
        If txtSearchBox.Text.Equals(String.Empty) = True Then
            Exit Sub
        End If

        ' The duplicate test is an exact, case-sensitive string match. A repeated word is dropped
        ' by clearing the box, not added twice.
        For Each ItemListBox As String In lstListBox.Items
            If txtSearchBox.Text.Equals(ItemListBox) = True Then
                txtSearchBox.Clear()
                Exit Sub
            End If
        Next

        lstListBox.Items.Add(txtSearchBox.Text)
        txtSearchBox.Clear()
    End Sub

    ''' <summary>
    ''' Form-level key handling: Enter moves focus to the next control as Tab would, and Escape
    ''' closes the dialog without saving.
    ''' </summary>
    Private Sub Frm0010SEARCH_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

        ' And binds tighter than Or, so this reads as three (active box, non-empty text) pairs.
        ' When one of them holds, the key is left to TextBox_KeyPress, so Enter adds the word
        ' instead of moving focus.
        If Me.ActiveControl.Name = TextBox1.Name And Not TextBox1.Text.Equals(String.Empty) Or _
            Me.ActiveControl.Name = TextBox2.Name And Not TextBox2.Text.Equals(String.Empty) Or _
            Me.ActiveControl.Name = TextBox3.Name And Not TextBox3.Text.Equals(String.Empty) Then
            Exit Sub
        End If

        Select Case e.KeyChar
            Case Chr(Keys.Return)
                ' Marking the key handled suppresses its default processing; the Tab sent next
                ' does the focus move.
                e.Handled = True
                SendKeys.Send(vbTab)
            Case Chr(Keys.Escape)
                e.Handled = True
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Fills the three combos with a blank entry and the same column captions from DSS.DTFile, then
    ''' resets every control to an empty, disabled, all-OR state. In edit mode (Pshrモード = 1) it then
    ''' loads the stored row's name, word lists, captions and AND/OR choices.
    ''' </summary>
    Private Sub Frm0010SEARCH_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ComboBox1.Items.Clear()
        ' The blank first entry means "no condition" for this group; choosing it disables the
        ' group in ComboBox_SelectedIndexChanged.
        ComboBox1.Items.Add("")
        ComboBox1.Items.Add(DSS.DTFile._00_フォルダColumn.Caption)
        ComboBox1.Items.Add(DSS.DTFile._02_名前Column.Caption)
        ComboBox1.Items.Add(DSS.DTFile._03_拡張子Column.Caption)
        ComboBox1.Items.Add(DSS.DTFile._08_タイトルColumn.Caption)
        ComboBox1.Items.Add(DSS.DTFile._09_表題Column.Caption)
        ComboBox1.Items.Add(DSS.DTFile._10_カテゴリColumn.Caption)
        ComboBox1.Items.Add(DSS.DTFile._11_作成者Column.Caption)
        ComboBox1.Items.Add(DSS.DTFile._12_キーワードColumn.Caption)
        ComboBox1.Items.Add(DSS.DTFile._13_コメントColumn.Caption)
        ComboBox1.Items.Add(DSS.DTFile._14_会社名Column.Caption)
        ComboBox1.Items.Add(DSS.DTFile._15_最終保存者Column.Caption)
        ComboBox1.Items.Add(DSS.DTFile._16_マネージャColumn.Caption)

        ComboBox2.Items.Clear()
        ComboBox2.Items.Add("")
        ComboBox2.Items.Add(DSS.DTFile._00_フォルダColumn.Caption)
        ComboBox2.Items.Add(DSS.DTFile._02_名前Column.Caption)
        ComboBox2.Items.Add(DSS.DTFile._03_拡張子Column.Caption)
        ComboBox2.Items.Add(DSS.DTFile._08_タイトルColumn.Caption)
        ComboBox2.Items.Add(DSS.DTFile._09_表題Column.Caption)
        ComboBox2.Items.Add(DSS.DTFile._10_カテゴリColumn.Caption)
        ComboBox2.Items.Add(DSS.DTFile._11_作成者Column.Caption)
        ComboBox2.Items.Add(DSS.DTFile._12_キーワードColumn.Caption)
        ComboBox2.Items.Add(DSS.DTFile._13_コメントColumn.Caption)
        ComboBox2.Items.Add(DSS.DTFile._14_会社名Column.Caption)
        ComboBox2.Items.Add(DSS.DTFile._15_最終保存者Column.Caption)
        ComboBox2.Items.Add(DSS.DTFile._16_マネージャColumn.Caption)

        ComboBox3.Items.Clear()
        ComboBox3.Items.Add("")
        ComboBox3.Items.Add(DSS.DTFile._00_フォルダColumn.Caption)
        ComboBox3.Items.Add(DSS.DTFile._02_名前Column.Caption)
        ComboBox3.Items.Add(DSS.DTFile._03_拡張子Column.Caption)
        ComboBox3.Items.Add(DSS.DTFile._08_タイトルColumn.Caption)
        ComboBox3.Items.Add(DSS.DTFile._09_表題Column.Caption)
        ComboBox3.Items.Add(DSS.DTFile._10_カテゴリColumn.Caption)
        ComboBox3.Items.Add(DSS.DTFile._11_作成者Column.Caption)
        ComboBox3.Items.Add(DSS.DTFile._12_キーワードColumn.Caption)
        ComboBox3.Items.Add(DSS.DTFile._13_コメントColumn.Caption)
        ComboBox3.Items.Add(DSS.DTFile._14_会社名Column.Caption)
        ComboBox3.Items.Add(DSS.DTFile._15_最終保存者Column.Caption)
        ComboBox3.Items.Add(DSS.DTFile._16_マネージャColumn.Caption)

        ' All groups and the joining pair start disabled. They are enabled only through
        ' ComboBox_SelectedIndexChanged once a combo holds a caption.
        TextBox1.Enabled = False
        ListBox1.Enabled = False
        Button1.Enabled = False
        RadioButton1.Enabled = False
        RadioButton2.Enabled = False

        TextBox2.Enabled = False
        ListBox2.Enabled = False
        Button2.Enabled = False
        RadioButton4.Enabled = False
        RadioButton3.Enabled = False

        TextBox3.Enabled = False
        ListBox3.Enabled = False
        Button3.Enabled = False
        RadioButton6.Enabled = False
        RadioButton5.Enabled = False

        RadioButton8.Enabled = False
        RadioButton7.Enabled = False

        Txt名称.Text = String.Empty
        TextBox1.Text = String.Empty
        TextBox2.Text = String.Empty
        TextBox3.Text = String.Empty
        ListBox1.Items.Clear()
        ListBox2.Items.Clear()
        ListBox3.Items.Clear()

        ' These defaults select OR in every pair, because RadioButton1, 3, 5 and 7 are the OR
        ' buttons that OK_Button_Click reads. A stored "AND" switches a pair further down.
        RadioButton1.Checked = True
        RadioButton3.Checked = True
        RadioButton5.Checked = True
        RadioButton7.Checked = True

        If Pshrモード = 1 Then
            '仮想フォルダ情報取得
            Dim DRarySearch() As DS0000.DTSearchRow
            ' Txt名称 was just cleared, so the filter path is PstrFullPath alone, which is the row
            ' being edited. The path passes through F_SQL_STR before it is quoted into the
            ' DataTable filter.
            DRarySearch = DSP.DTSearch.Select("_00_フルパス='" & F_SQL_STR(PstrFullPath & Txt名称.Text) & "'")

            If DRarySearch.Length > 0 Then
                '名前
                Txt名称.Text = DRarySearch(0)._01_名称
                '内容1
                Dim strField As String = DRarySearch(0)._03_内容1
                Dim strWords() As String

                ' Split reverses F_WORD_CREATE. Empty pieces, such as the single piece from an
                ' empty stored field, are skipped so no blank item appears.
                strWords = strField.Split(",")

                For Each word In strWords
                    If Not word.Equals(String.Empty) Then
                        ListBox1.Items.Add(word)
                    End If
                Next

                '内容2
                strField = DRarySearch(0)._06_内容2
                Dim strWords2() As String

                strWords2 = strField.Split(",")

                For Each word In strWords2
                    If Not word.Equals(String.Empty) Then
                        ListBox2.Items.Add(word)
                    End If
                Next

                '内容3
                strField = DRarySearch(0)._09_内容3
                Dim strWords3() As String

                strWords3 = strField.Split(",")

                For Each word In strWords3
                    If Not word.Equals(String.Empty) Then
                        ListBox3.Items.Add(word)
                    End If
                Next

                '条件1
                ComboBox1.Text = DRarySearch(0)._02_条件1

                '条件2
                ComboBox2.Text = DRarySearch(0)._05_条件2

                '条件3
                ComboBox3.Text = DRarySearch(0)._08_条件3

                ' Setting a combo's text to a caption in its list selects that item, which raises
                ' SelectedIndexChanged and enables the group. Only an exact "AND" switches to the
                ' AND button; any other stored value keeps the OR default.
                If DRarySearch(0)._04_ANDOR1.Equals("AND") = True Then
                    RadioButton2.Checked = True
                End If


                If DRarySearch(0)._07_ANDOR2.Equals("AND") = True Then
                    RadioButton4.Checked = True
                End If

                If DRarySearch(0)._10_ANDOR3.Equals("AND") = True Then
                    RadioButton6.Checked = True
                End If

                If DRarySearch(0)._11_ANDOR.Equals("AND") = True Then
                    RadioButton8.Checked = True
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Any selection change re-evaluates both the group of the changed combo and the joining pair.
    ''' </summary>
    Private Sub ComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged, ComboBox3.SelectedIndexChanged, ComboBox2.SelectedIndexChanged
        Dim cmbCombo As ComboBox
        cmbCombo = sender

        Dim txtSearchBox As System.Windows.Forms.TextBox = Nothing
        Dim cmbComboBox As System.Windows.Forms.ComboBox = Nothing
        Dim lstListBox As System.Windows.Forms.ListBox = Nothing
        Dim rdoSearch00 As System.Windows.Forms.RadioButton = Nothing
        Dim rdoSearch01 As System.Windows.Forms.RadioButton = Nothing
        Dim btnButton As System.Windows.Forms.Button = Nothing

        '関連コントロール取得
        Select Case cmbCombo.Name
            Case "ComboBox1"
                txtSearchBox = TextBox1
                cmbComboBox = ComboBox1
                lstListBox = ListBox1
                btnButton = Button1
                rdoSearch00 = RadioButton1
                rdoSearch01 = RadioButton2
            Case "ComboBox2"
                txtSearchBox = TextBox2
                cmbComboBox = ComboBox2
                lstListBox = ListBox2
                btnButton = Button2
                rdoSearch00 = RadioButton4
                rdoSearch01 = RadioButton3
            Case "ComboBox3"
                txtSearchBox = TextBox3
                cmbComboBox = ComboBox3
                lstListBox = ListBox3
                btnButton = Button3
                rdoSearch00 = RadioButton6
                rdoSearch01 = RadioButton5
        End Select

        ' Empty combo text (the blank first entry) disables the whole group, including its Add
        ' button; words already in its list are kept.
        If cmbComboBox.Text = "" Then
            txtSearchBox.Enabled = False
            lstListBox.Enabled = False
            rdoSearch00.Enabled = False
            rdoSearch01.Enabled = False
            btnButton.Enabled = False
        Else
            txtSearchBox.Enabled = True
            lstListBox.Enabled = True
            rdoSearch00.Enabled = True
            rdoSearch01.Enabled = True
            btnButton.Enabled = True
        End If

        ' True when at least two of the three combos are empty, that is, at most one condition is
        ' set, so there is nothing to join. Example: with only ComboBox1 set, combos 2 and 3 are
        ' both empty and the pair is disabled. With ComboBox1 and ComboBox3 set, no two are empty
        ' and the pair is enabled.
        If (ComboBox1.Text = "" And ComboBox2.Text = "") Or (ComboBox2.Text = "" And ComboBox3.Text = "") Or (ComboBox1.Text = "" And ComboBox3.Text = "") Then
            RadioButton8.Enabled = False
            RadioButton7.Enabled = False
        Else
            RadioButton8.Enabled = True
            RadioButton7.Enabled = True
        End If
    End Sub

    Private Sub Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click
        S_ITEM_Add(sender)
    End Sub

    ''' <summary>
    ''' Only Enter adds the word; other keys type normally. The form-level handler leaves Enter to
    ''' this one while the box holds text.
    ''' </summary>
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox2.KeyPress, TextBox3.KeyPress
        Select Case e.KeyChar
            Case Chr(Keys.Return)
                S_ITEM_Add(sender)
        End Select
    End Sub

    ''' <summary>
    ''' Delete or Backspace removes the selected word. SelectedIndex is -1 when nothing is selected,
    ''' and the check stops a removal at that index.
    ''' </summary>
    Private Sub ListBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListBox1.KeyDown, ListBox2.KeyDown, ListBox3.KeyDown
        Dim lstListbox As System.Windows.Forms.ListBox

        Select Case e.KeyCode
            Case Keys.Delete, Keys.Back
                lstListbox = sender
                If Not lstListbox.SelectedIndex < 0 Then
                    lstListbox.Items.RemoveAt(lstListbox.SelectedIndex)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Saves the dialog. It requires a name, builds the new full path and rejects a path that
    ''' another row already uses. It then updates or adds the row and, after a rename, moves the
    ''' rows under the old path. DialogResult is set to OK and the form closed only when all of this
    ''' succeeds.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim DRarSearch() As DS0000.DTSearchRow

        '名前未入力チェック
        If Txt名称.Text = String.Empty Then
            Txt名称.Focus()
            ZCMESSAGE.M_Msg("Eその他", "仮想フォルダ名が未入力です。", "")
            Exit Sub
        End If

        Dim strFullPath As String = String.Empty
        Dim I_RETURN_COUNT As Integer = 0

        'フルパス作成(Pで渡されたものを保持し、そこから上のフォルダを取得し、新しい名称を追加）
        strFullPath = (PstrFullPath.Substring(0, PstrFullPath.Length - PstrName.Length) & "\" & Txt名称.Text).Replace("\\", "\")

        Try
            '名称重複チェックー同一フルパスに含まれる名前自身と比較
            DRarSearch = DSP.DTSearch.Select("_00_フルパス='" & F_SQL_STR(strFullPath) & "'")
            For Each DTSearchRow In DRarSearch
                If DTSearchRow._00_フルパス.ToString.Equals(strFullPath) Then
                    ' New mode rejects any exact match. Edit mode lets one match pass only when the
                    ' name is unchanged, because the row being edited then has this very path. A
                    ' match under a new name is another folder, and a second match is a duplicate.
                    If (Pshrモード = 0 And I_RETURN_COUNT = 0) Or (Pshrモード = 1 And (I_RETURN_COUNT = 1 Or Not strFullPath.Equals(PstrFullPath))) Then
                        Txt名称.Focus()
                        ZCMESSAGE.M_Msg("Eその他", "指定された名前は既に存在します。別の名前を指定してください。", "")
                        Exit Sub
                    Else
                        I_RETURN_COUNT += 1
                    End If
                End If
            Next

            ' In edit mode the row is found by its old path, since its path may be about to
            ' change. Every field is overwritten with the dialog's current values, and the loop
            ' stops at the first exact match.
            If Pshrモード = 1 Then
                DRarSearch = DSP.DTSearch.Select("_00_フルパス='" & F_SQL_STR(PstrFullPath) & "'")
                For Each DTSearchRow In DRarSearch
                    If DTSearchRow._00_フルパス.ToString.Equals(PstrFullPath) Then
                        DTSearchRow._00_フルパス = strFullPath
                        DTSearchRow._01_名称 = Txt名称.Text
                        DTSearchRow._02_条件1 = ComboBox1.Text
                        DTSearchRow._03_内容1 = F_WORD_CREATE(ListBox1)
                        ' RadioButton1 is group 1's OR button; when its partner is checked the row
                        ' stores "AND", the value Load tests for.
                        DTSearchRow._04_ANDOR1 = CStr(IIf(RadioButton1.Checked, "OR", "AND"))

                        DTSearchRow._05_条件2 = ComboBox2.Text
                        DTSearchRow._06_内容2 = F_WORD_CREATE(ListBox2)
                        DTSearchRow._07_ANDOR2 = CStr(IIf(RadioButton3.Checked, "OR", "AND"))

                        DTSearchRow._08_条件3 = ComboBox3.Text
                        DTSearchRow._09_内容3 = F_WORD_CREATE(ListBox3)
                        DTSearchRow._10_ANDOR3 = CStr(IIf(RadioButton5.Checked, "OR", "AND"))

                        DTSearchRow._11_ANDOR = CStr(IIf(RadioButton7.Checked, "OR", "AND"))

                        Exit For
                    End If
                Next
            Else
                ' New mode appends a row with the same field values, in the same order, as the
                ' edit branch writes.
                DSP.DTSearch.AddDTSearchRow(strFullPath, Txt名称.Text, ComboBox1.Text, _
                                    F_WORD_CREATE(ListBox1), _
                                    CStr(IIf(RadioButton1.Checked, "OR", "AND")), _
                                    ComboBox2.Text, F_WORD_CREATE(ListBox2), CStr(IIf(RadioButton3.Checked, "OR", "AND")), _
                                    ComboBox3.Text, F_WORD_CREATE(ListBox3), CStr(IIf(RadioButton5.Checked, "OR", "AND")), _
                                    CStr(IIf(RadioButton7.Checked, "OR", "AND")))

            End If

            ' When an edit changes the path, rows below the old path are moved under the new one.
            ' The backslash before % keeps a sibling such as "\A\BX" out when the old path is
            ' "\A\B". The Substring test then requires an exact-case prefix. Example: old "\A\B",
            ' new "\A\C" and child "\A\B\D" give "\A\C\D".
            If Pshrモード = 1 AndAlso Not PstrFullPath.Equals(strFullPath) Then
                DRarSearch = Nothing
                DRarSearch = DSP.DTSearch.Select("_00_フルパス LIKE '" & F_SQL_STR(PstrFullPath) & "\%'")
                For Each dtsearchRow In DRarSearch
                    If dtsearchRow._00_フルパス.Substring(0, PstrFullPath.Length).Equals(PstrFullPath) Then
                        dtsearchRow._00_フルパス = strFullPath & dtsearchRow._00_フルパス.Substring(PstrFullPath.Length)
                    End If
                Next
            End If

            ' The final path goes back to the caller through PstrFullPath, together with
            ' DialogResult OK.
            PstrFullPath = strFullPath
            Me.DialogResult = Windows.Forms.DialogResult.OK

            Me.Close()

        Catch ex As Exception
            ' On any exception the message is shown and the dialog stays open.
            ZCMESSAGE.M_Msg("Cその他", ex.Message, Reflection.MethodBase.GetCurrentMethod.Name)
        End Try

    End Sub

    ''' <summary>
    ''' Removes characters that Windows file names may not contain as they are typed. A backslash
    ''' would also add extra levels when the name is joined into the full path. Assigning Text
    ''' raises this event again, but the second pass finds nothing to remove, so it stops there.
    ''' </summary>
    Private Sub Txt名称_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt名称.TextChanged

        Txt名称.Text = Txt名称.Text.Replace("\", String.Empty) _
                                    .Replace("/", String.Empty) _
                                    .Replace(":", String.Empty) _
                                    .Replace("*", String.Empty) _
                                    .Replace("?", String.Empty) _
                                    .Replace("<", String.Empty) _
                                    .Replace(">", String.Empty) _
                                    .Replace("|", String.Empty)

    End Sub

End Class
