' Stand-in for Janus.Windows.GridEX: the enums and event arguments the program names.
Imports System.ComponentModel

Namespace Janus.Windows.GridEX
    Public Enum InheritableBoolean
        [Default] = -1
        [False] = 0
        [True] = 1
    End Enum
    Public Enum VisualStyle
        Standard = 0
        Office2003 = 1
        VS2005 = 2
        Windows = 3
        Office2010 = 4
        Office2007 = 5
    End Enum
    Public Enum FilterEditType
        TextBox = 0
        Combo = 1
        DropDown = 2
        CheckBox = 3
        NoEdit = 4
    End Enum
    Public Enum EnterKeyBehavior
        None = 0
        NextCell = 1
        TabDirectionKeys = 2
    End Enum
    Public Enum NewRowEnterKeyBehavior
        None = 0
        AddRowAndStay = 1
        AddRowAndMoveToAddedRow = 2
        AddRowAndMoveToNewRow = 3
    End Enum
    Public Enum NewRowPosition
        [Default] = 0
        TopRow = 1
        BottomRow = 2
    End Enum
    Public Enum ColumnSetNavigation
        [Default] = 0
        SmartNavigation = 1
    End Enum
    Public Enum ConditionOperator
        Equal = 0
        NotEqual = 1
        GreaterThan = 2
        GreaterThanOrEqualTo = 3
        LessThan = 4
        LessThanOrEqualTo = 5
        Between = 6
        Contains = 7
        IsEmpty = 8
        NotIsEmpty = 9
    End Enum
    Public Enum EditType
        [Default] = 0
        TextBox = 1
        NoEdit = 2
        CheckBox = 3
        DropDownList = 4
        Combo = 5
        CustomEdit = 6
    End Enum
    ''' <summary>
    ''' Only Text and CheckBox exist in this stub, while Janus also has column types for images.
    ''' </summary>
    Public Enum ColumnType
        Text = 0
        CheckBox = 1
    End Enum
    Public Enum AggregateFunction
        None = 0
        Sum = 1
        Count = 2
        Average = 3
        Min = 4
        Max = 5
    End Enum
    Public Enum FilterMode
        None = 0
        Automatic = 1
    End Enum
    Public Enum EditMode
        EditOn = 0
        EditOff = 1
    End Enum
    Public Enum SelectionMode
        SingleSelection = 0
        MultipleRows = 1
    End Enum
    Public Enum RowType
        Record = 0
        NewRecord = 1
        GroupHeader = 2
        FilterRow = 3
    End Enum

    ''' <summary>A column's value changed in the editor, before it is committed.</summary>
    Public Class ColumnActionEventArgs
        Inherits EventArgs
        Public ReadOnly Property Column As GridEXColumn
        Public Sub New(ByVal column As GridEXColumn)
            Me.Column = column
        End Sub
    End Class
    ''' <summary>A cell is about to take the edited value: Value may be replaced, Cancel keeps the old one.</summary>
    Public Class UpdatingCellEventArgs
        Inherits CancelEventArgs
        Public ReadOnly Property Column As GridEXColumn
        Public ReadOnly Property InitialValue As Object
        Public Property Value As Object
        Public Sub New(ByVal column As GridEXColumn, ByVal value As Object, ByVal initialValue As Object)
            Me.Column = column : Me.Value = value : Me.InitialValue = initialValue
        End Sub
    End Class
    ''' <summary>A cell is about to be edited; Cancel refuses the edit.</summary>
    Public Class EditingCellEventArgs
        Inherits CancelEventArgs
        Public ReadOnly Property Column As GridEXColumn
        Public ReadOnly Property Value As Object
        Public Sub New(ByVal column As GridEXColumn, ByVal value As Object)
            Me.Column = column : Me.Value = value
        End Sub
    End Class
    ''' <summary>A CustomEdit cell begins editing; the handler hands the control to edit it with.</summary>
    Public Class InitCustomEditEventArgs
        Inherits EventArgs
        Public ReadOnly Property Column As GridEXColumn
        Public Property Value As Object
        Public Property EditControl As Control
        Public Sub New(ByVal column As GridEXColumn, ByVal value As Object)
            Me.Column = column : Me.Value = value
        End Sub
    End Class
    ''' <summary>A CustomEdit cell ends editing; Value is what the cell takes.</summary>
    Public Class EndCustomEditEventArgs
        Inherits EventArgs
        Public ReadOnly Property Column As GridEXColumn
        Public ReadOnly Property EditControl As Control
        Public Property Value As Object
        Public Sub New(ByVal column As GridEXColumn, ByVal value As Object, ByVal editControl As Control)
            Me.Column = column : Me.Value = value : Me.EditControl = editControl
        End Sub
    End Class
End Namespace
