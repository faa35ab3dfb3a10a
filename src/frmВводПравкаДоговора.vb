' Declares a designer-generated partial Windows Forms form holding private string fields; no code
' in this class assigns or reads them.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmВводПравкаДоговора
    Inherits System.Windows.Forms.Form

#Region "Описание ключевых переменных"

    ' Ключевые переменные
    Private nameMode As String
    Private _forestryCode As String
    Private cdNum_ As String
    ''' <summary>
    ''' Stored as a String rather than a Date, so it carries no date parsing or validation.
    ''' </summary>
    Private cdDate_ As String
    Private _leaseholderId As String


#End Region

#Region "Описание общих переменных"

#End Region


#Region "Описание переменных"


#End Region

End Class
