' Lists running processes in lvProcess, lets the user end the selected ones, and sorts the list
' when a column header is clicked. Form1_Load builds the five columns and fills the rows through
' return_processes. The refresh and end-process buttons also call return_processes, which rebuilds
' the list from scratch. Each row is built in the shared prc array, whose five slots match the
' five columns in order. Column clicks go to sort_listview, which tracks the current column in
' m_SortingColumn, marks its header with a two-character direction prefix and hands the order to a
' clsListviewSorter.
Imports System.DateTime
Imports System.Ninja
Imports System.Ninja.Utilities
Public Class Form1
    ''' <summary>
    ''' Row buffer reused for every process; indexes 0 to 4 follow the column order set in
    ''' Form1_Load, and every slot is overwritten before each row is added.
    ''' </summary>
    Dim prc(4) As String

    Private util As UtilFunctions = New UtilFunctions

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lvProcess.Columns.Clear()
        ' The column order here fixes the subitem indexes used elsewhere: 1 is the executable name
        ' the end button reads, 2 the PID and 3 the memory.
        lvProcess.Columns.Add(System_Ninja.UI.plugin_call_string("程序名称"), 200, HorizontalAlignment.Left)
        lvProcess.Columns.Add(System_Ninja.UI.plugin_call_string("进程"), 140, HorizontalAlignment.Left)
        lvProcess.Columns.Add(System_Ninja.UI.plugin_call_string("PID"), 40, HorizontalAlignment.Left)
        lvProcess.Columns.Add(System_Ninja.UI.plugin_call_string("内存"), 75, HorizontalAlignment.Left)
        lvProcess.Columns.Add(System_Ninja.UI.plugin_call_string("状态"), 90, HorizontalAlignment.Left)
        Call return_processes()
    End Sub

    Private Sub btnEndProcess_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEndProcess.Click
        ' Loops over a copied array so that itm.Remove() does not change the collection being
        ' enumerated.
        For Each itm As ListViewItem In lvProcess.Items.Cast(Of ListViewItem).ToArray()
            Dim prcStr As String = itm.SubItems(1).Text
            If itm.Selected = True Then
                ' Passes the executable name from column 1, such as "notepad.exe", not the PID.
                util.EndProcess(prcStr)
                itm.Remove()
            End If
        Next

        ' Rebuilds the list so the rows reflect what is still running after the end requests.
        Call return_processes()
    End Sub


    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Call return_processes()
    End Sub

    Private Sub lvProcess_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvProcess.ColumnClick
        sort_listview(lvProcess, e)
    End Sub

    Public Sub return_processes()
        Try
            Dim arrProcesses() As Process
            Dim objProcess As Process

            ' A process that exits or denies access while its row is built is left out, and the
            ' others are still listed.
            lvProcess.Items.Clear()

            ' If this throws, the outer Catch leaves the list empty, because it was already
            ' cleared above.
            arrProcesses = Process.GetProcesses()

            For Each objProcess In arrProcesses
                Try
                    ' A process without a window title shows its executable name in the first
                    ' column instead.
                    If objProcess.MainWindowTitle = "" Then
                        prc(0) = (objProcess.ProcessName + ".exe")
                    Else
                        prc(0) = (objProcess.MainWindowTitle)
                    End If
                    prc(1) = (objProcess.ProcessName + ".exe")
                    prc(2) = (objProcess.Id)
                    ' Division with / gives a Double, so 2,097,152 bytes shows as "2048 KB" and
                    ' 1,536 bytes as "1.5 KB".
                    prc(3) = (objProcess.PrivateMemorySize64 / 1024).ToString + " KB"
                    If objProcess.Responding = True Then
                        prc(4) = (System_Ninja.UI.plugin_call_string("正在运行"))
                    Else
                        prc(4) = (System_Ninja.UI.plugin_call_string("没有在运行"))
                    End If
                    lvProcess.Items.Add(New ListViewItem(prc))
                Catch ex As Exception

                End Try
            Next objProcess
        Catch ex As Exception

        End Try
    End Sub

    Public Sub sort_listview(ByVal ctrl As ListView, ByVal e As System.Windows.Forms.ColumnClickEventArgs)
        Dim clicked_col As ColumnHeader = ctrl.Columns(e.Column)

        Dim sort_order As SortOrder
        ' On the first click no header carries a prefix yet, so nothing is stripped.
        If m_SortingColumn Is Nothing Then
            sort_order = SortOrder.Ascending
        Else
            If clicked_col.Equals(m_SortingColumn) Then
                ' Clicking the column that is already sorted ascending flips it to descending; any
                ' other click starts ascending.
                If m_SortingColumn.Text.StartsWith("> ") Then
                    sort_order = SortOrder.Descending
                Else
                    sort_order = SortOrder.Ascending
                End If
            Else
                sort_order = SortOrder.Ascending
            End If

            ' Strips the two-character "> " or "< " prefix from the previous header, which every
            ' non-null m_SortingColumn carries.
            m_SortingColumn.Text = m_SortingColumn.Text.Substring(2)
        End If

        m_SortingColumn = clicked_col

        If sort_order = SortOrder.Ascending Then
            m_SortingColumn.Text = "> " & m_SortingColumn.Text
        Else
            m_SortingColumn.Text = "< " & m_SortingColumn.Text
        End If

        ' A new comparer is made for each click, holding the column index and direction, and Sort
        ' applies it at once.
        ctrl.ListViewItemSorter = New clsListviewSorter(e.Column, sort_order)
        ctrl.Sort()
    End Sub

    ''' <summary>
    ''' Compares two rows by the text of one subitem, as a number, a date or a string, in the chosen
    ''' direction.
    ''' </summary>
    Public Class clsListviewSorter
        Implements System.Collections.IComparer

        Private m_ColumnNumber As Integer
        Private m_SortOrder As SortOrder

        Public Sub New(ByVal column_number As Integer, _
            ByVal sort_order As SortOrder)
            m_ColumnNumber = column_number
            m_SortOrder = sort_order
        End Sub

        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            Dim item_x As ListViewItem = DirectCast(x, ListViewItem)
            Dim item_y As ListViewItem = DirectCast(y, ListViewItem)

            Dim string_x As String
            ' A row with fewer subitems than the column index compares as an empty string.
            If item_x.SubItems.Count <= m_ColumnNumber Then
                string_x = ""
            Else
                string_x = item_x.SubItems(m_ColumnNumber).Text
            End If

            Dim string_y As String
            If item_y.SubItems.Count <= m_ColumnNumber Then
                string_y = ""
            Else
                string_y = item_y.SubItems(m_ColumnNumber).Text
            End If

            If (m_SortOrder = SortOrder.Ascending) Then
                ' Both sides must pass for a numeric compare. PIDs sort as numbers, so "40" comes
                ' before "400". "2048 KB" fails IsNumeric, so memory values compare as text and
                ' "512 KB" lands after "2048 KB".
                If (IsNumeric(string_x) And IsNumeric(string_y)) Then
                    Return (Val(string_x)).CompareTo(Val(string_y))
                Else
                    If (IsDate(string_x) And IsDate(string_y)) Then
                        Return (DateTime.Parse(string_x)).CompareTo(DateTime.Parse(string_y))
                    Else
                        Return String.Compare(string_x, string_y)
                    End If
                End If
            Else
                ' Descending mirrors the ascending branch with the arguments swapped rather than
                ' negating the result.
                If (IsNumeric(string_x) And IsNumeric(string_y)) Then
                    Return (Val(string_y)).CompareTo(Val(string_x))
                Else
                    If (IsDate(string_x) And IsDate(string_y)) Then
                        Return (DateTime.Parse(string_y)).CompareTo(DateTime.Parse(string_x))
                    Else
                        Return String.Compare(string_y, string_x)
                    End If
                End If
            End If
        End Function
        
    End Class

    ''' <summary>
    ''' Header of the column last sorted, or Nothing before the first click; its text carries the
    ''' direction prefix.
    ''' </summary>
    Private m_SortingColumn As ColumnHeader

    Private Sub btnEndProcess_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEndProcess.Click

    End Sub

    Private Sub Panel8_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel8.Paint

    End Sub
End Class
