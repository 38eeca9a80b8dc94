' Stands in for Syncfusion's GridStyleInfo and GridCheckBoxCellInfo; it is not Syncfusion. Written
' from what WINPST's code uses: a cell's look and value, of which only the values set count when
' styles are layered (table, column, cell).

Imports System.Runtime.CompilerServices

Namespace Syncfusion.Windows.Forms.Grid

    Public Class GridStyleInfo
        ''' <summary>The values set, by property name.</summary>
        Private ReadOnly values As New Dictionary(Of String, Object)
        ''' <summary>Where a cell's own style is kept: values set here are set there too.</summary>
        Friend Store As GridStyleInfo

        Private Function GetValue(ByVal defaultValue As Object, <CallerMemberName> Optional ByVal name As String = "") As Object
            Dim value As Object = Nothing
            Return If(values.TryGetValue(name, value), value, defaultValue)
        End Function

        Private Sub SetValue(ByVal value As Object, <CallerMemberName> Optional ByVal name As String = "")
            values(name) = value
            If Store IsNot Nothing Then Store.values(name) = value
        End Sub

        ''' <summary>Takes over every value set on the other style.</summary>
        Friend Sub Merge(ByVal other As GridStyleInfo)
            For Each pair As KeyValuePair(Of String, Object) In other.values
                values(pair.Key) = pair.Value
            Next
        End Sub

        Public Property BackColor As Color
            Get
                Return CType(GetValue(Color.Empty), Color)
            End Get
            Set(ByVal value As Color)
                SetValue(value)
            End Set
        End Property

        Public Property CellAppearance As GridCellAppearance
            Get
                Return CType(GetValue(GridCellAppearance.Raised), GridCellAppearance)
            End Get
            Set(ByVal value As GridCellAppearance)
                SetValue(value)
            End Set
        End Property

        ''' <summary>"CheckBox" shows a check box; anything else shows the value as text.</summary>
        Public Property CellType As String
            Get
                Return CStr(GetValue(""))
            End Get
            Set(ByVal value As String)
                SetValue(value)
            End Set
        End Property

        Public Property CellValue As Object
            Get
                Return GetValue(Nothing)
            End Get
            Set(ByVal value As Object)
                SetValue(value)
            End Set
        End Property

        ''' <summary>The type a check box's new value is turned into before it is stored.</summary>
        Public Property CellValueType As Type
            Get
                Return CType(GetValue(Nothing), Type)
            End Get
            Set(ByVal value As Type)
                SetValue(value)
            End Set
        End Property

        Public Property CheckBoxOptions As GridCheckBoxCellInfo
            Get
                Dim options As GridCheckBoxCellInfo = CType(GetValue(Nothing), GridCheckBoxCellInfo)
                If options Is Nothing Then
                    options = New GridCheckBoxCellInfo(True.ToString(), False.ToString(), "", False)
                    SetValue(options)
                End If
                Return options
            End Get
            Set(ByVal value As GridCheckBoxCellInfo)
                SetValue(value)
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return CBool(GetValue(True))
            End Get
            Set(ByVal value As Boolean)
                SetValue(value)
            End Set
        End Property

        Public Property HorizontalAlignment As GridHorizontalAlignment
            Get
                Return CType(GetValue(GridHorizontalAlignment.Center), GridHorizontalAlignment)
            End Get
            Set(ByVal value As GridHorizontalAlignment)
                SetValue(value)
            End Set
        End Property

        Public Property [ReadOnly] As Boolean
            Get
                Return CBool(GetValue(False))
            End Get
            Set(ByVal value As Boolean)
                SetValue(value)
            End Set
        End Property
    End Class

    ''' <summary>
    ''' The values a check box cell holds when checked and when not (compared as text). The check
    ''' box has two states, so the third value is not used.
    ''' </summary>
    Public Class GridCheckBoxCellInfo
        Public Sub New(ByVal checkedText As String, ByVal uncheckedText As String, ByVal indeterminateText As String, ByVal flat As Boolean)
            CheckedValue = checkedText
            UncheckedValue = uncheckedText
            FlatLook = flat
        End Sub

        Public Property CheckedValue As String
        Public Property UncheckedValue As String
        Friend ReadOnly Property FlatLook As Boolean
    End Class

End Namespace
