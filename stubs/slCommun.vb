' Stand-in for the host program's shared controls (Syvoza.slCommun): the element and store
' selectors and the period picker.
Imports Syvoza.slConnect

Namespace Syvoza.slCommun

    ''' <summary>A titled list of elements to check, one row of columns.</summary>
    Public Class ucBaseElemSel
        Inherits UserControl

        Protected ReadOnly lbl As New Label With {.Dock = DockStyle.Left, .AutoSize = True}
        Protected ReadOnly lst As New CheckedListBox With {.Dock = DockStyle.Fill, .MultiColumn = True, .ColumnWidth = 110, .CheckOnClick = True, .DisplayMember = "Value", .IntegralHeight = False}

        Public Property SingleSelection As Boolean
        Public Property MonoSelectionId As Integer

        Public Sub New()
            Controls.Add(lst)
            Controls.Add(lbl)
        End Sub

        Public Property Title As String
            Get
                Return lbl.Text
            End Get
            Set(value As String)
                lbl.Text = value
            End Set
        End Property

        Public Property LabelVisibility As Boolean
            Get
                Return lbl.Visible
            End Get
            Set(value As Boolean)
                lbl.Visible = value
            End Set
        End Property

        ''' <summary>Lists the elements to choose from; a derived selector says which.</summary>
        Public Overridable Sub InitSelectionMode()
            lst.Items.Clear()
        End Sub

        ''' <summary>The ids of the checked elements.</summary>
        Public ReadOnly Property SelectedIds As List(Of Integer)
            Get
                Return lst.CheckedItems.Cast(Of KeyValuePair(Of Integer, String)).Select(Function(i) i.Key).ToList()
            End Get
        End Property
    End Class

    ''' <summary>The host's stores (FournMag rows of Type 2), each checked.</summary>
    Public Class ucMagSel
        Inherits ucBaseElemSel

        Public Sub New(place As ucBaseElemSel)
            Location = place.Location
            Size = place.Size
            Title = place.Title
            TabIndex = place.TabIndex
        End Sub

        Public Overrides Sub InitSelectionMode()
            MyBase.InitSelectionMode()
            Using c = gTxMgr.cx.CreateCommand()
                c.CommandText = "SELECT id, raison_sociale FROM dbo.FournMag WHERE Type = 2 ORDER BY raison_sociale"
                Using r = c.ExecuteReader()
                    While r.Read()
                        lst.Items.Add(New KeyValuePair(Of Integer, String)(r.GetInt32(0), r.GetString(1)), True)
                    End While
                End Using
            End Using
        End Sub
    End Class

    ''' <summary>A title over two date pickers, the current month by default.</summary>
    Public Class ucDateRange
        Inherits UserControl

        Private ReadOnly lbl As New Label With {.Dock = DockStyle.Top, .Height = 18}
        Private ReadOnly dtStart As New DateTimePicker With {.Format = DateTimePickerFormat.Short, .Top = 18, .Width = 120}
        Private ReadOnly dtEnd As New DateTimePicker With {.Format = DateTimePickerFormat.Short, .Top = 40, .Width = 120}

        Public Sub New()
            Controls.AddRange({lbl, dtStart, dtEnd})
            dtStart.Value = New Date(Today.Year, Today.Month, 1)
            dtEnd.Value = dtStart.Value.AddMonths(1).AddDays(-1)
        End Sub

        Public Property StartDate As Date
            Get
                Return dtStart.Value.Date
            End Get
            Set(value As Date)
                dtStart.Value = value
            End Set
        End Property

        Public Property EndDate As Date
            Get
                Return dtEnd.Value.Date
            End Get
            Set(value As Date)
                dtEnd.Value = value
            End Set
        End Property

        Public Property TitleText As String
            Get
                Return lbl.Text
            End Get
            Set(value As String)
                lbl.Text = value
            End Set
        End Property

        Public Property TitleBold As Boolean
            Get
                Return lbl.Font.Bold
            End Get
            Set(value As Boolean)
                lbl.Font = New Font(lbl.Font, If(value, FontStyle.Bold, FontStyle.Regular))
            End Set
        End Property
    End Class
End Namespace
