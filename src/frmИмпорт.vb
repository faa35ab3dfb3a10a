Imports ADODB

Public Class frmИмпорт
    Private Sub frmИмпорт_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Lists only names ending in ".mdb" from the Загрузка folder under the application's start
        ' folder; the match is case-sensitive, so ".MDB" files are not listed.
        Dim mdbFiles = System.IO.Directory.EnumerateFiles(Application.StartupPath + "\Загрузка").Where(Function(file) file.EndsWith(".mdb")).ToList()

        txtbox_NamePath.Text = "\Загрузка"

        For Each file As String In mdbFiles
            ' Each entry shows just the file name, prefixed by a space, without its folder.
            lstbox_Files.Items.Add(" " + IO.Path.GetFileName(file))
        Next
    End Sub
    Private Sub btn_Импорт_Click(sender As Object, e As EventArgs) Handles btn_Импорт.Click
        Me.Cursor = Cursors.WaitCursor ' Стрелка показывает прогресс

        '1) Перебираем каждый файл, сравниваем 
        U_Импорт.Импорт(Me, Параметры.codeSub, Параметры.codeLes, chbox_Cond.Checked, UpdateExistingRadio.Checked)

        'Удаление строк разделов, в которых все данные пусты или равны нулю
        m_Control.m_УдаляемПустыеНулевые()
        m_Control.m_ЧистимИнформациюИОбноSqlAll()

        Me.Cursor = Cursors.Default 'Стрелка обычная

        Me.Close()
    End Sub
    Private Sub btn_Выход_Click(sender As Object, e As EventArgs) Handles btn_Выход.Click
        Me.Close()
    End Sub

    Private Sub lstbox_Files_DrawItem(sender As Object, e As DrawItemEventArgs) Handles lstbox_Files.DrawItem

    End Sub

    Private Sub frmИмпорт_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

    End Sub

    Private Sub chbox_Cond_CheckedChanged(sender As Object, e As EventArgs) Handles chbox_Cond.CheckedChanged
        ' The condition group box stays visible only while the checkbox is unchecked.
        gr_box_Cond.Visible = Not chbox_Cond.Checked
    End Sub
End Class
