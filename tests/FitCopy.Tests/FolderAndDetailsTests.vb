Imports System.Reflection

''' <summary>
''' The folder boxes (Class_FolderCombo on a real form), the destination assist, and the details window's
''' mode switches, and the message box that a help page's failed start shows.
''' </summary>
Public Class FolderAndDetailsTests

    <Fact>
    Public Sub TwoLineMessageShowsBothLines()
        Using box As New Form_MsgBox("\doc\index.html" & vbNewLine & "ファイルが見つかりません", "Process Start", MessageBoxButtons.OK)
            box.Show()
            Application.DoEvents()
            ' The text box must be at least two lines tall, measured in its own font. A failure
            ' reports the actual height.
            Assert.True(box.TextboxMsg.Height >= 2 * TextRenderer.MeasureText("ファイル", box.TextboxMsg.Font).Height, box.TextboxMsg.Height.ToString())
        End Using
    End Sub

    <Fact>
    Public Sub FolderBoxListsSubfoldersGoesUpAndTakesADroppedFolder()
        Dim root = NewFolder()
        ' .hidden is created, but only the folder itself plus b and c, joined with "/", are
        ' expected, so the dot-named folder is left out. Items are sorted ordinally because their
        ' order is not what is tested.
        For Each name In {"b", "c", ".hidden"}
            Directory.CreateDirectory(Path.Combine(root, "a", name))
        Next
        Using form As New Form, box As New ComboBox, up As New Button, label As New CheckBox, link As New Button
            form.Controls.AddRange({box, up, label, link})
            Dim folders As New Class_FolderCombo(box, up, label, link)
            form.Show()

            box.Text = Win(Path.Combine(root, "a"))
            folders.Folder_ComboBox_DropDown()
            Assert.Equal({Win(Path.Combine(root, "a")), Win(Path.Combine(root, "a")) & "/b", Win(Path.Combine(root, "a")) & "/c"},
                         box.Items.Cast(Of String)().OrderBy(Function(s) s, StringComparer.Ordinal).ToArray())

            folders.親フォルダへButton_Click()
            ' Going up from the Win-form path gives root in its plain form.
            Assert.Equal(root, box.Text)

            Dim drop As New DataObject(DataFormats.FileDrop, {Path.Combine(root, "a", "c")})
            ' A dropped folder's path goes into the box exactly as dropped.
            folders.DragDrop(New DragEventArgs(drop, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
            Assert.Equal(Path.Combine(root, "a", "c"), box.Text)

            ' An empty box lists "" first and includes the user's Personal folder.
            box.Text = ""
            folders.Folder_ComboBox_DropDown()
            Assert.Equal("", box.Items(0))
            Assert.Contains(Environment.GetFolderPath(Environment.SpecialFolder.Personal), box.Items.Cast(Of String)())
        End Using
    End Sub

    <Fact>
    Public Sub DestinationAssistJoinsBaseAndSourceTailAndCreatesTheFolder()
        Dim root = NewFolder()
        ' CloseMessageBoxes closes any message box the form shows. Setting 元フォルダ before Show
        ' yields the last one, two and three path components as sub-folder choices.
        Using closer = CloseMessageBoxes(), form As New Form複写先入力支援 With {.元フォルダ = "\data\photos\2024"}
            form.Show()
            Assert.Equal({"2024", "photos\2024", "data\photos\2024"}, form.ComboBoxサブフォルダ.Items.Cast(Of String)())
            form.ComboBox_バックアップ基本フォルダ.Text = Win(root)
            ' Index 1 picks "photos\2024", which is joined after the base with "/". The
            ' Directory.Exists check shows this mixed-separator path still creates
            ' root/photos/2024. The button reads フォルダ作成 while that folder is missing.
            form.ComboBoxサブフォルダ.SelectedIndex = 1
            Dim target = Path.Combine(root, "photos", "2024")
            Assert.Equal(Win(root) & "/photos\2024", form.TextBox転送先フォルダパス.Text)
            Assert.Equal("フォルダ作成", form.ButtonOK.Text)
            form.ButtonOK.PerformClick()
            Assert.True(Directory.Exists(target))
        End Using
    End Sub

    <Fact>
    Public Sub DetailsWindowKeepsTheLoadedSizesAndCopyModesExcludeEachOther()
        ' Opening the form must show the loaded 3M without writing its own values over the
        ' globals. The save button stays gray because nothing has changed yet.
        G_適用COPYする = True : G_適用サイズ = "3M" : G_短切COPYする = False : G_短切サイズ = "2M"
        G_空虚COPYする = False : G_削除指示 = True : G_設定変更した = False
        Using form As New Form詳細設定
            form.Show()
            Application.DoEvents()
            Assert.Equal("3M", form.ComboBox適用サイズ.Text)
            Assert.Equal("3M", G_適用サイズ)
            Assert.Equal("2M", G_短切サイズ)
            Assert.Equal(Drawing.Color.Gray, form.Button設定保存.ForeColor)

            ' Ticking 短絡COPY clears 適用COPY and also 削除指示. Typing a size writes straight into
            ' G_短切サイズ and turns the save button black.
            form.CheckBox短絡COPY.Checked = True
            form.ComboBox短切サイズ.Text = "500K"
            Assert.Equal({False, True, False, False}, {G_適用COPYする, G_短切COPYする, G_空虚COPYする, G_削除指示})
            Assert.Equal("500K", G_短切サイズ)
            Assert.Equal(Drawing.Color.Black, form.Button設定保存.ForeColor)

            form.CheckBox_削除指示.Checked = True
            ' 空虚COPY clears 削除指示 even right after it was ticked. 適用COPY then clears both 短切 and
            ' 空虚.
            form.CheckBox空虚COPYする.Checked = True
            Assert.Equal({False, False, True, False}, {G_適用COPYする, G_短切COPYする, G_空虚COPYする, G_削除指示})
            form.CheckBox適用COPY.Checked = True
            Assert.Equal({True, False, False}, {G_適用COPYする, G_短切COPYする, G_空虚COPYする})
        End Using
    End Sub
End Class
