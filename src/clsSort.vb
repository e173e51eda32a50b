' Sorts ListView rows by the text of one column, as an IComparer. Setting Column to the current
' column again flips between ascending and descending. Compare parses both cells according to the
' column's mode, then reverses or clears the result according to Order.
Imports System.Collections

Public Class clsSort

    Public Class ListViewItemComparer
        Implements IComparer

        Private _column As Integer
        Private _order As SortOrder
        Private _mode As ComparerMode
        Public Enum ComparerMode
            [String]
            [Integer]
            DateTime
        End Enum
        Private _columnModes As ComparerMode()

        Public Property Column() As Integer
            Get
                Return _column
            End Get
            Set(ByVal Value As Integer)
                ' Re-selecting the current column flips the order. For example, setting Column to
                ' 2 while it is already 2 and Ascending gives Descending. A new column keeps the
                ' present order, and None is never flipped.
                If _column = Value Then
                    If _order = SortOrder.Ascending Then
                        _order = SortOrder.Descending
                    ElseIf _order = SortOrder.Descending Then
                        _order = SortOrder.Ascending
                    End If
                End If

                _column = Value
            End Set
        End Property

        Public Property Order() As SortOrder
            Get
                Return _order
            End Get
            Set(ByVal Value As SortOrder)
                _order = Value
            End Set
        End Property

        Public Property Mode() As ComparerMode
            Get
                Return _mode
            End Get
            Set(ByVal Value As ComparerMode)
                _mode = Value
            End Set
        End Property

        Public WriteOnly Property ColumnModes() As ComparerMode()
            Set(ByVal Value As ComparerMode())
                _columnModes = Value
            End Set
        End Property

        Public Sub New(ByVal col As Integer, ByVal ord As SortOrder, _
            ByVal cmod As ComparerMode)
            _column = col
            _order = ord
            _mode = cmod
        End Sub

        Public Sub New()
            _column = 0
            _order = SortOrder.Ascending
            _mode = ComparerMode.String
        End Sub

        Public Function Compare(ByVal x As Object, ByVal y As Object) _
            As Integer Implements IComparer.Compare

            Dim result As Integer = 0
            Dim itemx As ListViewItem = DirectCast(x, ListViewItem)
            Dim itemy As ListViewItem = DirectCast(y, ListViewItem)
            ' When a per-column mode array is set and long enough, it overrides Mode. It also
            ' overwrites _mode, so Mode afterwards reports the mode of the last column compared.
            If Not _columnModes Is Nothing AndAlso _columnModes.Length > _column Then
                _mode = _columnModes(_column)
            End If

            ' Any parse failure or missing subitem is swallowed and leaves result at 0, so that
            ' pair of rows compares as equal.
            Try
                Select Case _mode
                    Case ComparerMode.Integer
                        ' Numeric compare: "10" against "9" gives 1 here, while the String branch
                        ' gives a negative result because '1' sorts before '9'.
                        result = Integer.Parse(itemx.SubItems(_column).Text).CompareTo( _
                            Integer.Parse(itemy.SubItems(_column).Text))
                    Case ComparerMode.DateTime
                        result = DateTime.Compare( _
                            DateTime.Parse(itemx.SubItems(_column).Text), _
                            DateTime.Parse(itemy.SubItems(_column).Text))
                    Case ComparerMode.String
                        result = String.Compare( _
                            itemx.SubItems(_column).Text, _
                            itemy.SubItems(_column).Text)
                End Select
            Catch ex As Exception
            End Try

            ' 降順の場合は逆にする
            If _order = SortOrder.Descending Then
                result = -result
            ElseIf _order = SortOrder.None Then
                ' None makes every pair compare equal.
                result = 0
            End If

            Return result
        End Function
    End Class

End Class
