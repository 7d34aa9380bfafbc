' Stand-in for the DevExpress WinForms controls that Form1 uses, which can't be had here.
' Only the types and members that Form1.vb and Form1.Designer.vb use; the controls are plain
' Windows Forms controls underneath. GridView.ExportToXls writes a real .xls through NPOI.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace DevExpress.Utils
    Public Enum HorzAlignment
        [Default]
        Near
        Center
        Far
    End Enum

    Public Class TextOptions
        Public Property HAlignment As HorzAlignment
    End Class

    Public Class AppearanceOptions
        Public Property UseFont As Boolean
        Public Property UseForeColor As Boolean
        Public Property UseBackColor As Boolean
        Public Property UseTextOptions As Boolean
    End Class

    Public Class AppearanceObject
        Public Property Font As Font
        Public Property ForeColor As Color
        Public Property BackColor As Color
        Public ReadOnly Property Options As New AppearanceOptions
        Public ReadOnly Property TextOptions As New TextOptions
    End Class
End Namespace

Namespace DevExpress.XtraEditors.Mask
    Public Enum MaskType
        None
        RegEx
    End Enum

    Public Class MaskProperties
        Public Property EditMask As String
        Public Property MaskType As MaskType
        Public Property ShowPlaceHolders As Boolean
    End Class
End Namespace

Namespace DevExpress.XtraEditors
    Public Class LabelControl
        Inherits Label
        Public ReadOnly Property Appearance As New Utils.AppearanceObject
    End Class

    Public Class PanelControl
        Inherits Panel
        Implements ISupportInitialize
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class SimpleButton
        Inherits Button
        Public ReadOnly Property Appearance As New Utils.AppearanceObject
    End Class

    Public Class RepositoryItemTextEdit
        Implements ISupportInitialize
        Public ReadOnly Property Mask As New Mask.MaskProperties
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class TextEdit
        Inherits TextBox
        Public Property EnterMoveNextControl As Boolean
        Public ReadOnly Property Properties As New RepositoryItemTextEdit
    End Class
End Namespace

Namespace DevExpress.XtraGrid
    Public Enum FormatConditionEnum
        None
        Equal
    End Enum

    Public Class StyleFormatCondition
        Public ReadOnly Property Appearance As New Utils.AppearanceObject
        Public Property ApplyToRow As Boolean
        Public Property Column As Columns.GridColumn
        Public Property Condition As FormatConditionEnum
        Public Property Value1 As Object
    End Class

    Public Class GridControl
        Inherits Control
        Implements ISupportInitialize
        Public Property DataSource As Object
        Public Property DataMember As String
        Public Property MainView As Views.Base.BaseView
        Public ReadOnly Property EmbeddedNavigator As New Control
        Public ReadOnly Property ViewCollection As New List(Of Views.Base.BaseView)
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Columns
    Public Class GridColumn
        Public Property Caption As String
        Public Property FieldName As String
        Public Property Name As String
        Public Property Visible As Boolean
        Public Property VisibleIndex As Integer
        Public Property Width As Integer
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Views.Base
    Public Class BaseView
        Inherits Component
        Implements ISupportInitialize
        Public Property Name As String
        Public Property GridControl As GridControl
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Views.Grid
    Public Class GridViewAppearances
        Public ReadOnly Property HeaderPanel As New Utils.AppearanceObject
    End Class

    Public Class GridOptionsBehavior
        Public Property Editable As Boolean = True
    End Class

    Public Class GridOptionsPrint
        Public Property AutoWidth As Boolean = True
        Public Property UsePrintStyles As Boolean
    End Class

    Public Class GridOptionsView
        Public Property ColumnAutoWidth As Boolean = True
        Public Property ShowGroupPanel As Boolean = True
        Public Property ShowIndicator As Boolean = True
    End Class

    Public Class GridView
        Inherits Base.BaseView
        Public ReadOnly Property Appearance As New GridViewAppearances
        Public ReadOnly Property Columns As New List(Of Columns.GridColumn)
        Public ReadOnly Property FormatConditions As New List(Of StyleFormatCondition)
        Public ReadOnly Property OptionsBehavior As New GridOptionsBehavior
        Public ReadOnly Property OptionsPrint As New GridOptionsPrint
        Public ReadOnly Property OptionsView As New GridOptionsView

        ' Writes the visible columns, in VisibleIndex order, with their captions as the header row
        ' and one row for each row of the grid's data table.
        Public Sub ExportToXls(ByVal filePath As String)
            Dim table As DataTable = CType(GridControl.DataSource, DataSet).Tables(GridControl.DataMember)
            Dim shown = Columns.Where(Function(c) c.Visible).OrderBy(Function(c) c.VisibleIndex).ToList()
            Dim book As New NPOI.HSSF.UserModel.HSSFWorkbook
            Dim sheet = book.CreateSheet(Name)
            Dim header = sheet.CreateRow(0)
            For i As Integer = 0 To shown.Count - 1
                header.CreateCell(i).SetCellValue(shown(i).Caption)
            Next
            For r As Integer = 0 To table.Rows.Count - 1
                Dim row = sheet.CreateRow(r + 1)
                For i As Integer = 0 To shown.Count - 1
                    row.CreateCell(i).SetCellValue(table.Rows(r)(shown(i).FieldName).ToString())
                Next
            Next
            Using file As New IO.FileStream(filePath, IO.FileMode.Create)
                book.Write(file)
            End Using
        End Sub
    End Class
End Namespace
