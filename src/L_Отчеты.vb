''' <summary>
''' A report window in which each numbered button builds one kind of report and the radio buttons
''' choose its scope: ContractsRadio calls the per-contract routine with no argument, while
''' LeaseSummaryRadio, PermanentSummaryRadio and FreeUseSummaryRadio call the matching summary
''' routine with 1, 2 or 3. Most buttons share one pattern. They set a busy cursor and show the
''' progress form L_Выполнение_ПБ, run the chosen routine, then close the progress form and restore
''' the arrow cursor, and any exception ends up in a message box. Button5 refuses the contracts
''' scope. Button10 and Button11 run two preparation routines before a combined report and catch no
''' exceptions. Closing the window, by any path, brings back frmГлавная.
''' </summary>
Public Class L_Отчеты
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Try
            ' The busy cursor and the progress form are set before the calculation and cleared
            ' after it, or in the Catch, which also shows the error.
            Me.Cursor = Cursors.AppStarting
            L_Выполнение_ПБ.Show()
            ' Only the first checked radio in the If/ElseIf chain is acted on. If none is checked,
            ' no report is built and the progress form simply opens and closes.
            If ContractsRadio.Checked = True Then '==== нужное рассчитать
                L_ОбщиеСведения_договор_Мемо()
            ElseIf LeaseSummaryRadio.Checked = True Then
                ' The summary code passed here (1, 2 or 3) follows the same radio-to-number
                ' mapping in every handler below, so a new scope would need a new code in each
                ' handler.
                L_ОбщиеСведения_СВОД(1)
            ElseIf PermanentSummaryRadio.Checked = True Then
                L_ОбщиеСведения_СВОД(2)
            ElseIf FreeUseSummaryRadio.Checked = True Then
                L_ОбщиеСведения_СВОД(3)
            End If
            L_Выполнение_ПБ.Close()
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            L_Выполнение_ПБ.Close()
            Me.Cursor = Cursors.Arrow
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Ошибка")
        End Try
    End Sub

    ''' <summary>
    ''' Button1 uses the same cursor, progress-form and error pattern as Button2 but calls the
    ''' characteristics report routines instead.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            Me.Cursor = Cursors.AppStarting
            L_Выполнение_ПБ.Show()
            If ContractsRadio.Checked = True Then '==== нужное рассчитать
                L_Характеристика_договоры_Memo()
            ElseIf LeaseSummaryRadio.Checked = True Then '==== нужное рассчитать
                L_Отчеты_Характеристика_СВОД(1)
            ElseIf PermanentSummaryRadio.Checked = True Then '==== нужное рассчитать
                L_Отчеты_Характеристика_СВОД(2)
            ElseIf FreeUseSummaryRadio.Checked = True Then '==== нужное рассчитать
                L_Отчеты_Характеристика_СВОД(3)
            End If
            L_Выполнение_ПБ.Close()
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            L_Выполнение_ПБ.Close()
            Me.Cursor = Cursors.Arrow
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Ошибка")
        End Try
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Try
            Me.Cursor = Cursors.AppStarting
            L_Выполнение_ПБ.Show()
            If ContractsRadio.Checked = True Then '==== нужное рассчитать
                L_ЗаготовкаДревесины_договоры()
            ElseIf LeaseSummaryRadio.Checked = True Then '==== нужное рассчитать
                L_Отчеты_ЗаготовкаДревесины_СВОД(1)
            ElseIf PermanentSummaryRadio.Checked = True Then '==== нужное рассчитать
                L_Отчеты_ЗаготовкаДревесины_СВОД(2)
            ElseIf FreeUseSummaryRadio.Checked = True Then '==== нужное рассчитать
                L_Отчеты_ЗаготовкаДревесины_СВОД(3)
            End If
            L_Выполнение_ПБ.Close()
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            L_Выполнение_ПБ.Close()
            Me.Cursor = Cursors.Arrow
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Ошибка")
        End Try
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Try
            Me.Cursor = Cursors.AppStarting
            L_Выполнение_ПБ.Show()
            If ContractsRadio.Checked = True Then '==== нужное рассчитать
                L_АренднаяПлата_договоры_Memo()
            ElseIf LeaseSummaryRadio.Checked = True Then '==== нужное рассчитать
                L_АренднаяПлата_СВОД(1)
            ElseIf PermanentSummaryRadio.Checked = True Then '==== нужное рассчитать
                L_АренднаяПлата_СВОД(2)
            ElseIf FreeUseSummaryRadio.Checked = True Then '==== нужное рассчитать
                L_АренднаяПлата_СВОД(3)
            End If
            L_Выполнение_ПБ.Close()
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            L_Выполнение_ПБ.Close()
            Me.Cursor = Cursors.Arrow
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Ошибка")
        End Try
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Try
            Me.Cursor = Cursors.AppStarting
            L_Выполнение_ПБ.Show()
            If ContractsRadio.Checked = True Then '==== нужное рассчитать
                L_ОбъемыРабот_договоры_Memo()
            ElseIf LeaseSummaryRadio.Checked = True Then '==== нужное рассчитать
                L_ОбъемыРабот_СВОД(1)
            ElseIf PermanentSummaryRadio.Checked = True Then '==== нужное рассчитать
                L_ОбъемыРабот_СВОД(2)
            ElseIf FreeUseSummaryRadio.Checked = True Then '==== нужное рассчитать
                L_ОбъемыРабот_СВОД(3)
            End If
            L_Выполнение_ПБ.Close()
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            L_Выполнение_ПБ.Close()
            Me.Cursor = Cursors.Arrow
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Ошибка")
        End Try
    End Sub

    Private Sub L_Отчеты_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The handler is bound to MyBase.Load, so sender is this form and the late-bound
        ' sender.Text sets the window caption. Version comes from outside this class, and the
        ' late-bound call compiles only with Option Strict Off.
        sender.Text = "6-ОИП (версия " & Version & ")"
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Try
            Me.Cursor = Cursors.AppStarting
            L_Выполнение_ПБ.Show()
            If ContractsRadio.Checked = True Then '==== нужное рассчитать
                L_Нарушения_договоры_Memo()
            ElseIf LeaseSummaryRadio.Checked = True Then '==== нужное рассчитать
                L_Нарушения_СВОД(1)
            ElseIf PermanentSummaryRadio.Checked = True Then '==== нужное рассчитать
                L_Нарушения_СВОД(2)
            ElseIf FreeUseSummaryRadio.Checked = True Then '==== нужное рассчитать
                L_Нарушения_СВОД(3)
            End If
            L_Выполнение_ПБ.Close()
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            L_Выполнение_ПБ.Close()
            Me.Cursor = Cursors.Arrow
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Ошибка")
        End Try
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Try
            Me.Cursor = Cursors.AppStarting
            L_Выполнение_ПБ.Show()
            If ContractsRadio.Checked = True Then '==== нужное рассчитать
                L_ЗаготовкаНедревесных_договоры_Мемо()
            ElseIf LeaseSummaryRadio.Checked = True Then '==== нужное рассчитать
                L_Отчеты_ЗаготовкаНедревесных_СВОД(1)
            ElseIf PermanentSummaryRadio.Checked = True Then '==== нужное рассчитать
                L_Отчеты_ЗаготовкаНедревесных_СВОД(2)
            ElseIf FreeUseSummaryRadio.Checked = True Then '==== нужное рассчитать
                L_Отчеты_ЗаготовкаНедревесных_СВОД(3)
            End If
            L_Выполнение_ПБ.Close()
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            L_Выполнение_ПБ.Close()
            Me.Cursor = Cursors.Arrow
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Ошибка")
        End Try
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        Try
            Me.Cursor = Cursors.AppStarting
            L_Выполнение_ПБ.Show()
            If ContractsRadio.Checked = True Then '==== нужное рассчитать
                L_ПрекращениеПраваПользования_договоры_Memo()
            ElseIf LeaseSummaryRadio.Checked = True Then '==== нужное рассчитать
                L_ПрекращениеПраваПользования_СВОД(1)
            ElseIf PermanentSummaryRadio.Checked = True Then '==== нужное рассчитать
                L_ПрекращениеПраваПользования_СВОД(2)
            ElseIf FreeUseSummaryRadio.Checked = True Then '==== нужное рассчитать
                L_ПрекращениеПраваПользования_СВОД(3)
            End If
            L_Выполнение_ПБ.Close()
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            L_Выполнение_ПБ.Close()
            Me.Cursor = Cursors.Arrow
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Ошибка")
        End Try
    End Sub

    Private Sub btn_Close_Click(sender As Object, e As EventArgs) Handles btn_Close.Click
        ' Closing here raises FormClosed, and that handler re-shows the main form.
        Me.Close()
    End Sub

    Private Sub L_Отчеты_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' This runs however the window is closed, including the title-bar close button, so the
        ' main form is always shown again afterwards.
        frmГлавная.Show()
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Try
            Me.Cursor = Cursors.AppStarting
            ' The per-contract scope is rejected before any calculation starts. The message is
            ' shown and Exit Sub skips the shared Close and cursor reset at the end, so both are
            ' done inside this branch. Close is called here even though this handler has not yet
            ' shown the progress form.
            If ContractsRadio.Checked = True Then
                L_Выполнение_ПБ.Close()
                MsgBox("Данный отчёт можно сформировать только для СВОДОВ!")
                Me.Cursor = Cursors.Arrow
                Exit Sub
            ElseIf LeaseSummaryRadio.Checked = True Then
                ' Here the progress form is shown inside each summary branch rather than before
                ' the If. That way it appears only when a summary is actually calculated.
                L_Выполнение_ПБ.Show()
                L_ОбъемыИспользования_СВОД(1)
            ElseIf PermanentSummaryRadio.Checked = True Then
                L_Выполнение_ПБ.Show()
                L_ОбъемыИспользования_СВОД(2)
                L_Выполнение_ПБ.Show()
            ElseIf FreeUseSummaryRadio.Checked = True Then
                L_Выполнение_ПБ.Show()
                L_ОбъемыИспользования_СВОД(3)
            End If
            L_Выполнение_ПБ.Close()
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            L_Выполнение_ПБ.Close()
            Me.Cursor = Cursors.Arrow
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Ошибка")
        End Try
    End Sub

    Private Sub btn_OpenFolderReports_Click(sender As Object, e As EventArgs) Handles btn_OpenFolderReports.Click
        ' The button's Tag is converted with CInt and passed to m_OpenFolder, so the Tag must hold
        ' a value CInt can convert or the click throws. Any non-empty string that comes back is
        ' treated as error text and shown.
        Dim e1 As String = m_OpenFolder(CInt(sender.Tag))
        If e1 <> "" Then MsgBox(e1, vbExclamation, "Ошибки")
    End Sub

    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        ' Unlike the single-report handlers, there is no Try block here. An exception from any
        ' step propagates out of the click handler, and the cursor is not reset to Arrow on that
        ' path.
        Me.Cursor = Cursors.AppStarting
        ' These two preparation calls run in this order before the control check and the report.
        ' Button11 makes the same two calls before its own combined report.
        m_УдаляемПустыеНулевые()
        m_ЧистимИнформациюИОбноSqlAll()

        ' m_ЗаполнитьКонтроль is called with an empty string and returns error text. If that text
        ' is non-empty, MyException is thrown, so L_6_ОИП_Свод is never reached when the control
        ' step reports problems.
        Dim e1 As String = m_ЗаполнитьКонтроль("")
        If e1 <> "" Then Throw New MyException(e1)

        L_6_ОИП_Свод()
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        ' Button11 follows Button10's sequence but has no m_ЗаполнитьКонтроль step, so
        ' L_9_ГЛР_Свод runs right after the two preparation calls.
        Me.Cursor = Cursors.AppStarting
        m_УдаляемПустыеНулевые()
        m_ЧистимИнформациюИОбноSqlAll()
        L_9_ГЛР_Свод()
        Me.Cursor = Cursors.Arrow
    End Sub

End Class
