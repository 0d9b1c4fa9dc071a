''' <summary>
''' Orders ListView rows for a column sort, putting ForeColor first: Red rows lead, then Green, then
''' all other colours, whatever SortDirection says. Within one colour group the subitem text at
''' ItemColumn decides: numerically when both texts pass IsNumeric, by a Val-based rule when only
''' one does, and with String.Compare otherwise. SortDirection flips only these text results.
''' </summary>
Friend NotInheritable Class ListViewItemComparer
    Implements IComparer

    Private ItemColumn As Integer
    Private ItemValue1 As Double
    Private ItemValue2 As Double
    Private ItemColour1 As Color
    Private ItemColour2 As Color
    Private ItemResult As Integer
    Private ItemCompare As Boolean

    Public SortDirection As SortOrder

    ''' <summary>
    ''' SortDirection stays at SortOrder.None here, which fails the Ascending tests below, so text
    ''' comparisons come out negated as if descending.
    ''' </summary>
    Public Sub New()
        ItemColumn = 0
    End Sub

    Public Sub New(ByVal ItemColumn As Integer, ByVal SortOrder As SortOrder)
        Me.ItemColumn = ItemColumn
        SortDirection = SortOrder
    End Sub

    Public Function Compare(ByVal item1 As Object, ByVal item2 As Object) As Integer Implements IComparer.Compare
        Try
            ItemColour1 = CType(item1, ListViewItem).ForeColor
            ItemColour2 = CType(item2, ListViewItem).ForeColor

            ' Color equality is used, so a red built with Color.FromArgb does not equal Color.Red
            ' and falls into the other-colours group; two Red or two Green rows go on to the text
            ' comparison.
            If ItemColour1 = Color.Red And ItemColour2 <> Color.Red Then
                Return -1
            ElseIf ItemColour1 <> Color.Red And ItemColour2 = Color.Red Then
                Return 1
            ElseIf ItemColour1 = Color.Green And ItemColour2 <> Color.Green And ItemColour2 <> Color.Red Then
                Return -1
            ElseIf ItemColour1 <> Color.Red And ItemColour1 <> Color.Green And (ItemColour2 = Color.Red Or ItemColour2 = Color.Green) Then
                Return 1
            End If

            ' Numbers
            If IsNumeric(CType(item1, ListViewItem).SubItems(ItemColumn).Text) = True And IsNumeric(CType(item2, ListViewItem).SubItems(ItemColumn).Text) = True Then
                ' IsNumeric has passed, so the implicit String-to-Double conversion succeeds under
                ' the current culture.
                ItemValue1 = CType(item1, ListViewItem).SubItems(ItemColumn).Text
                ItemValue2 = CType(item2, ListViewItem).SubItems(ItemColumn).Text

                If ItemValue1 < ItemValue2 Then
                    ItemResult = -1
                ElseIf ItemValue1 = ItemValue2 Then
                    ItemResult = 0
                Else
                    ItemResult = 1
                End If

                If SortDirection = SortOrder.Ascending Then
                    Return ItemResult
                Else
                    Return -ItemResult
                End If

            ElseIf IsNumeric(CType(item1, ListViewItem).SubItems(ItemColumn).Text) = True And IsNumeric(CType(item2, ListViewItem).SubItems(ItemColumn).Text) = False Then
                ' Only item1 is numeric and Val reads item2's leading number, 0 if none: 5 vs "12
                ' MB" gives -1, 20 vs "12 MB" gives 1, 20 vs "abc" gives -1, and 0 is never
                ' returned.
                ItemValue1 = CType(item1, ListViewItem).SubItems(ItemColumn).Text
                ItemValue2 = Val(CType(item2, ListViewItem).SubItems(ItemColumn).Text)

                If ItemValue1 <= ItemValue2 Or ItemValue2 = 0 Then
                    ItemResult = -1
                Else
                    ItemResult = 1
                End If

                If SortDirection = SortOrder.Ascending Then
                    Return ItemResult
                Else
                    Return -ItemResult
                End If

            ElseIf IsNumeric(CType(item1, ListViewItem).SubItems(ItemColumn).Text) = False And IsNumeric(CType(item2, ListViewItem).SubItems(ItemColumn).Text) = True Then
                ' Mirror case with only item2 numeric: "3 KB" vs 5 gives -1, "abc" vs 5 gives 1,
                ' and a tie on Val also gives 1.
                ItemValue1 = Val(CType(item1, ListViewItem).SubItems(ItemColumn).Text)
                ItemValue2 = CType(item2, ListViewItem).SubItems(ItemColumn).Text

                If ItemValue1 > ItemValue2 Or ItemValue1 = 0 Then
                    ItemResult = 1
                ElseIf ItemValue1 = ItemValue2 Then
                    ItemResult = 1
                Else
                    ItemResult = -1
                End If

                If SortDirection = SortOrder.Ascending Then
                    Return ItemResult
                Else
                    Return -ItemResult
                End If

            Else
                If SortDirection = SortOrder.Ascending Then
                    ' String.Compare here is case-sensitive and culture-aware; descending order
                    ' swaps the arguments.
                    Return String.Compare(CType(item1, ListViewItem).SubItems(ItemColumn).Text, CType(item2, ListViewItem).SubItems(ItemColumn).Text)
                Else
                    Return String.Compare(CType(item2, ListViewItem).SubItems(ItemColumn).Text, CType(item1, ListViewItem).SubItems(ItemColumn).Text)
                End If
            End If

        Catch ex As Exception
            ' Any failure, such as a non-ListViewItem argument or an ItemColumn past the row's
            ' SubItems, reports item1 as first.
            Return -1
        End Try
    End Function
End Class
