' Stand-in for the Janus filter editor (Janus.Windows.FilterEditor.FilterEditor) and the filter
' condition it builds (Janus.Data.FilterCondition): a strip where the user picks a column, a
' comparison and a value; the condition filters the rows of SourceControl, a GridEX.
Imports Janus.Windows.GridEX

Namespace Janus.Data

    ''' <summary>A condition on one column, applied by GridEXTable.ApplyFilter and by the FilterEditor.</summary>
    Public Class FilterCondition
        Public Sub New(columnKey As String, conditionOperator As ConditionOperator, value1 As Object)
            Me.ColumnKey = columnKey : Me.ConditionOperator = conditionOperator : Me.Value1 = value1
        End Sub
        Public Property ColumnKey As String
        Public Property ConditionOperator As ConditionOperator
        Public Property Value1 As Object
    End Class

End Namespace

Namespace Janus.Windows.FilterEditor

    Public Class FilterEditor
        Inherits UserControl

        Private ReadOnly cboField As New ComboBox() With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 170, .DisplayMember = "Caption"}
        Private ReadOnly cboOperator As New ComboBox() With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 110}
        Private ReadOnly txtValue As New TextBox() With {.Width = 170}
        Private ReadOnly operators As ConditionOperator() = {ConditionOperator.Contains, ConditionOperator.Equal, ConditionOperator.NotEqual, ConditionOperator.GreaterThan, ConditionOperator.LessThan}
        Private mSource As Janus.Windows.GridEX.GridEX

        Public Sub New()
            Dim flow As New FlowLayoutPanel() With {.Dock = DockStyle.Fill, .WrapContents = False}
            Dim btnApply As New Button() With {.Text = "Filtra", .AutoSize = True}
            Dim btnClear As New Button() With {.Text = "Tutti", .AutoSize = True}
            cboOperator.Items.AddRange({"contiene", "uguale a", "diverso da", "maggiore di", "minore di"})
            cboOperator.SelectedIndex = 0
            flow.Controls.AddRange(New Control() {New Label() With {.Text = "Filtro:", .AutoSize = True, .Margin = New Padding(3, 7, 3, 0)},
                                   cboField, cboOperator, txtValue, btnApply, btnClear})
            Controls.Add(flow)
            AddHandler cboField.DropDown, Sub() FillFields()
            AddHandler cboField.SelectedIndexChanged, Sub() AutoApplyFilter()
            AddHandler cboOperator.SelectedIndexChanged, Sub() AutoApplyFilter()
            AddHandler txtValue.TextChanged, Sub() AutoApplyFilter()
            AddHandler txtValue.KeyDown, Sub(s, e) If e.KeyCode = Keys.Enter Then ApplyFilter()
            AddHandler btnApply.Click, Sub() ApplyFilter()
            AddHandler btnClear.Click, Sub()
                                           txtValue.Text = ""
                                           ApplyFilter()
                                       End Sub
        End Sub

        ''' <summary>The grid whose rows the condition filters.</summary>
        Public Property SourceControl As Janus.Windows.GridEX.GridEX
            Get
                Return mSource
            End Get
            Set(value As Janus.Windows.GridEX.GridEX)
                mSource = value
                FillFields()
            End Set
        End Property
        ''' <summary>Filters as the condition is edited, without pressing Filtra.</summary>
        Public Property AutoApply As Boolean
        ' Kept for the designer; they only lay out the strip.
        Public Property AutomaticHeightResize As Boolean
        Public Property InnerAreaStyle As Object
        Public Property MinSize As Size
        Public Property ScrollMode As Object
        Public Property ScrollStep As Integer

        ' Lists the source grid's visible columns, keeping the chosen one.
        Private Sub FillFields()
            Dim chosen = TryCast(cboField.SelectedItem, GridEXColumn)
            cboField.Items.Clear()
            If mSource Is Nothing OrElse mSource.RootTable Is Nothing Then Return
            For Each c In mSource.RootTable.Columns.Where(Function(x) x.Visible).OrderBy(Function(x) x.Position)
                cboField.Items.Add(c)
                If chosen IsNot Nothing AndAlso String.Equals(c.Key, chosen.Key, StringComparison.OrdinalIgnoreCase) Then cboField.SelectedItem = c
            Next
        End Sub

        Private Sub AutoApplyFilter()
            If AutoApply Then ApplyFilter()
        End Sub

        ''' <summary>Applies the condition entered; an empty value or no column shows every row.</summary>
        Public Sub ApplyFilter()
            If mSource Is Nothing Then Return
            Dim col = TryCast(cboField.SelectedItem, GridEXColumn)
            If col Is Nothing OrElse txtValue.Text.Trim() = "" Then
                mSource.SetEditorFilter(Nothing)
            Else
                mSource.SetEditorFilter(New Janus.Data.FilterCondition(col.Key, operators(Math.Max(cboOperator.SelectedIndex, 0)), txtValue.Text.Trim()))
            End If
        End Sub
    End Class

End Namespace
