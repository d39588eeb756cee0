' Stands in for Microsoft.Reporting.WinForms (the ReportViewer control and its local reports), which is not available
' here and whose .rdlc report definitions are not part of the source. RefreshReport lays out what the form gave it:
' the report parameters as a header of labels (an external image parameter as a picture) and each data source's rows
' as a read-only grid. Only the members the report forms use are declared.
Namespace Global.Microsoft.Reporting.WinForms

    Public Enum ZoomMode
        FullPage
        PageWidth
        Percent
    End Enum

    Public Class ReportParameter
        Private _name As String
        Private _values As New System.Collections.Generic.List(Of String)

        Public Sub New(name As String, value As String)
            _name = name
            _values.Add(value)
        End Sub

        Public Property Name As String
            Get
                Return _name
            End Get
            Set(value As String)
                _name = value
            End Set
        End Property

        Public ReadOnly Property Values As System.Collections.Generic.List(Of String)
            Get
                Return _values
            End Get
        End Property
    End Class

    Public Class ReportDataSource
        Public Sub New()
        End Sub

        Public Sub New(name As String, dataSourceValue As Object)
            Me.Name = name
            Me.Value = dataSourceValue
        End Sub

        Public Property Name As String
        Public Property Value As Object
    End Class

    Public Class ReportDataSourceCollection
        Inherits System.Collections.ObjectModel.Collection(Of ReportDataSource)
    End Class

    Public Class LocalReport
        Private ReadOnly _dataSources As New ReportDataSourceCollection
        Private ReadOnly _parameters As New System.Collections.Generic.List(Of ReportParameter)

        Public Property ReportEmbeddedResource As String
        Public Property EnableExternalImages As Boolean

        Public ReadOnly Property DataSources As ReportDataSourceCollection
            Get
                Return _dataSources
            End Get
        End Property

        Friend ReadOnly Property Parameters As System.Collections.Generic.List(Of ReportParameter)
            Get
                Return _parameters
            End Get
        End Property

        ' A parameter set again replaces the earlier value of the same name.
        Public Sub SetParameters(parameters As System.Collections.Generic.IEnumerable(Of ReportParameter))
            For Each p As ReportParameter In parameters
                If p Is Nothing Then Continue For
                _parameters.RemoveAll(Function(x) String.Equals(x.Name, p.Name, StringComparison.OrdinalIgnoreCase))
                _parameters.Add(p)
            Next
        End Sub

        Public Sub SetParameters(parameter As ReportParameter)
            SetParameters(New ReportParameter() {parameter})
        End Sub
    End Class

    Public Class ReportViewer
        Inherits System.Windows.Forms.Control

        Private ReadOnly _localReport As New LocalReport
        Private ReadOnly _header As New System.Windows.Forms.FlowLayoutPanel
        Private ReadOnly _body As New System.Windows.Forms.Panel

        Public Property ShowParameterPrompts As Boolean = True
        Public Property ZoomMode As ZoomMode = ZoomMode.FullPage

        Public Sub New()
            BackColor = System.Drawing.Color.White
            _body.Dock = System.Windows.Forms.DockStyle.Fill
            _body.AutoScroll = True
            _header.Dock = System.Windows.Forms.DockStyle.Top
            _header.AutoSize = True
            _header.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
            _header.FlowDirection = System.Windows.Forms.FlowDirection.LeftToRight
            _header.WrapContents = True
            _header.Padding = New System.Windows.Forms.Padding(4)
            Controls.Add(_body)
            Controls.Add(_header)
        End Sub

        Public ReadOnly Property LocalReport As LocalReport
            Get
                Return _localReport
            End Get
        End Property

        ' Lays out the report: a title from the report name, one label per parameter, one grid per data source.
        Public Sub RefreshReport()
            SuspendLayout()
            _header.Controls.Clear()
            _body.Controls.Clear()

            Dim title As String = If(_localReport.ReportEmbeddedResource, "")
            If title.EndsWith(".rdlc", StringComparison.OrdinalIgnoreCase) Then title = title.Substring(0, title.Length - 5)
            If title.Contains(".") Then title = title.Substring(title.LastIndexOf("."c) + 1)
            Dim titleLabel As New System.Windows.Forms.Label
            titleLabel.AutoSize = True
            titleLabel.Font = New System.Drawing.Font(Me.Font.FontFamily, 12.0!, System.Drawing.FontStyle.Bold)
            titleLabel.Text = title
            _header.Controls.Add(titleLabel)
            _header.SetFlowBreak(titleLabel, True)

            For Each p As ReportParameter In _localReport.Parameters
                Dim value As String = String.Join(", ", p.Values)
                If _localReport.EnableExternalImages AndAlso value <> "" AndAlso IsImageFile(value) Then
                    Dim pic As New System.Windows.Forms.PictureBox
                    pic.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
                    pic.Size = New System.Drawing.Size(120, 60)
                    Using fs As New System.IO.FileStream(value, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                        pic.Image = New System.Drawing.Bitmap(System.Drawing.Image.FromStream(fs))
                    End Using
                    _header.Controls.Add(pic)
                Else
                    Dim lbl As New System.Windows.Forms.Label
                    lbl.AutoSize = True
                    lbl.Margin = New System.Windows.Forms.Padding(3, 3, 12, 3)
                    lbl.Text = p.Name & " : " & value
                    _header.Controls.Add(lbl)
                End If
            Next
            _header.Visible = ShowParameterPrompts OrElse _localReport.Parameters.Count > 0

            For Each ds As ReportDataSource In _localReport.DataSources
                Dim caption As New System.Windows.Forms.Label
                caption.Dock = System.Windows.Forms.DockStyle.Top
                caption.Height = 20
                caption.Font = New System.Drawing.Font(Me.Font, System.Drawing.FontStyle.Bold)
                caption.Text = ds.Name
                _body.Controls.Add(caption)
                caption.BringToFront()

                Dim grid As New System.Windows.Forms.DataGridView
                grid.ReadOnly = True
                grid.AllowUserToAddRows = False
                grid.AllowUserToDeleteRows = False
                grid.RowHeadersVisible = False
                grid.BackgroundColor = System.Drawing.Color.White
                grid.Dock = System.Windows.Forms.DockStyle.Top
                grid.AutoSizeColumnsMode = If(ZoomMode = ZoomMode.PageWidth, System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill, System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells)
                AddHandler grid.DataError, Sub(s As Object, e As System.Windows.Forms.DataGridViewDataErrorEventArgs) e.ThrowException = False
                grid.DataSource = ds.Value
                _body.Controls.Add(grid)
                grid.BringToFront()
                Dim rows As Integer = 0
                If TypeOf ds.Value Is System.Windows.Forms.BindingSource Then
                    rows = CType(ds.Value, System.Windows.Forms.BindingSource).Count
                ElseIf TypeOf ds.Value Is System.Data.DataTable Then
                    rows = CType(ds.Value, System.Data.DataTable).DefaultView.Count
                ElseIf TypeOf ds.Value Is System.Collections.ICollection Then
                    rows = CType(ds.Value, System.Collections.ICollection).Count
                End If
                grid.Height = Math.Min(grid.ColumnHeadersHeight + Math.Max(rows, 1) * grid.RowTemplate.Height + System.Windows.Forms.SystemInformation.HorizontalScrollBarHeight + 6, 30000)
            Next
            ResumeLayout(True)
        End Sub

        Private Shared Function IsImageFile(path As String) As Boolean
            Try
                If Not System.IO.File.Exists(path) Then Return False
                Using fs As New System.IO.FileStream(path, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                    Using img As System.Drawing.Image = System.Drawing.Image.FromStream(fs)
                    End Using
                End Using
                Return True
            Catch
                Return False
            End Try
        End Function
    End Class

End Namespace
