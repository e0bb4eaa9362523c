' Shows a label with up and down buttons in a single auto-sized row. Each button click becomes an
' UpDown event that names the direction and this instance, so a container can reorder its entries.
' Handlers are kept in an ArrayList behind a custom event, and raising it calls each one in the
' order added.
Imports System
Imports System.Windows.Forms
Imports System.Drawing

Partial Public Class OrderingLabel
    Inherits System.Windows.Forms.TableLayoutPanel

    Public Delegate Sub DirectionMoved(ByVal direction As MoveDirection, ByVal source As OrderingLabel)

    ''' <summary>
    ''' Duplicates are allowed, so a handler added twice runs twice; RemoveHandler takes out only
    ''' the first matching entry.
    ''' </summary>
    Private handlers As ArrayList = New ArrayList()

    Public Custom Event UpDown As DirectionMoved
        AddHandler(ByVal value As DirectionMoved)
            handlers.Add(value)
        End AddHandler
        RemoveHandler(ByVal value As DirectionMoved)
            handlers.Remove(value)
        End RemoveHandler
        RaiseEvent(ByVal value As MoveDirection, ByVal source As OrderingLabel)
            ' The source argument is ignored and Me is passed instead; a handler that adds or
            ' removes UpDown handlers during this loop makes the enumeration throw.
            For Each handler As DirectionMoved In handlers
                handler.Invoke(value, Me)
            Next
        End RaiseEvent
    End Event

    Public Enum MoveDirection
        up
        down
    End Enum
    Public Sub New(ByRef labelText As String)
        ' Three auto-sized columns hold the label, the up button and the down button, in that
        ' order.
        MyBase.ColumnCount = 3
        MyBase.ColumnStyles.Add(New ColumnStyle(SizeType.AutoSize))

        MyBase.ColumnStyles.Add(New ColumnStyle(SizeType.AutoSize))
        MyBase.ColumnStyles.Add(New ColumnStyle(SizeType.AutoSize))
        MyBase.RowCount = 1
        MyBase.RowStyles.Add(New RowStyle(SizeType.AutoSize))

        textLabel = New Label()
        textLabel.Text = labelText
        textLabel.AutoSize = True
        textLabel.Visible = True
        textLabel.Parent = Me
        textLabel.TextAlign = ContentAlignment.MiddleCenter

        upButton = New Button()
        upButton.Text = "/\"
        upButton.AutoSize = True
        upButton.AutoSizeMode = AutoSizeMode.GrowAndShrink
        upButton.UseVisualStyleBackColor = True
        upButton.Parent = Me
        upButton.Visible = True

        downButton = New Button()
        downButton.Text = "\/"
        downButton.AutoSize = True
        downButton.AutoSizeMode = AutoSizeMode.GrowAndShrink
        downButton.Parent = Me
        downButton.Visible = True
        downButton.UseVisualStyleBackColor = True

        ' The column and row arguments fix each control's cell in the single row.
        MyBase.Controls.Add(textLabel, 0, 0)
        MyBase.Controls.Add(upButton, 1, 0)
        MyBase.Controls.Add(downButton, 2, 0)

        ' Both clicks go to the public handlers below, which raise UpDown.
        AddHandler upButton.Click, AddressOf upButtonClicked
        AddHandler downButton.Click, AddressOf downButtonClicked
        MyBase.PerformLayout()
    End Sub
    Public Sub upButtonClicked(ByVal source As Object, ByVal e As EventArgs)
        RaiseEvent UpDown(MoveDirection.up, Me)
    End Sub
    Public Sub downButtonClicked(ByVal source As Object, ByVal e As EventArgs)
        RaiseEvent UpDown(MoveDirection.down, Me)
    End Sub

End Class
