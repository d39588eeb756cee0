' Gives typed, per-column access to rows of two tables in the EnrollPntDataSet data set: TblUser
' and V_CALENDAR. Each row class keeps a reference to its owning typed table. It reads or writes a
' cell by indexing the base DataRow with one of that table's column objects. Getters cast the
' stored object to String or Date. A DBNull cell makes that cast fail, and the getter turns the
' failure into a StrongTypingException, so callers test the matching Is...Null function first when
' a column may be empty. Setters and the Set...Null subs use the ordinary DataRow indexer, so row
' versioning and table change events apply as usual.
Option Strict Off
Option Explicit On



Partial Public Class EnrollPntDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class TblUserRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' The owning table, typed as TblUserDataTable so accessors can reach its named column
        ''' objects such as optColumn. Every property and Is/Set...Null member below dereferences
        ''' it, so it must refer to this row's table before any of them is used.
        ''' </summary>
        Private tableTblUser As TblUserDataTable
        
        ''' <summary>
        ''' Reads or writes the opt cell of this row. Reading cannot return Nothing for an empty
        ''' cell: it either yields the stored string or throws StrongTypingException. Safe read
        ''' pattern: If Not row.IsoptNull() Then s = row.opt. The debugger attributes make Just My
        ''' Code step over this accessor.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property opt() As String
            Get
                ' The Try only guards the cast. A missing or wrong column object would raise a
                ' different exception, which passes through unchanged.
                Try 
                    ' Indexing by DataColumn returns the current value as Object. CType to String
                    ' succeeds for a stored string and fails with InvalidCastException when the
                    ' cell holds DBNull.Value.
                    Return CType(Me(Me.tableTblUser.optColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Rethrows with a message naming both the column and the table. The original
                    ' InvalidCastException is kept as InnerException. Example: a row whose opt
                    ' cell is DBNull gives the message "The value for column 'opt' in table
                    ' 'TblUser' is DBNull.".
                    Throw New Global.System.Data.StrongTypingException("The value for column 'opt' in table 'TblUser' is DBNull.", e)
                End Try
            End Get
            Set
                ' Writes through the DataRow indexer. The table raises ColumnChanging and
                ' ColumnChanged, and the change goes into the row's current or proposed version
                ' depending on its edit state. A read-only column or a value the column type
                ' cannot take throws here instead of being stored.
                Me(Me.tableTblUser.optColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same read and write rule as opt, applied to the tools_ column. Use Istools_Null before
        ''' reading when the column may be empty.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property tools_() As String
            Get
                Try 
                    ' Succeeds only when the cell holds a string-convertible value. DBNull ends up
                    ' in the Catch below.
                    Return CType(Me(Me.tableTblUser.tools_Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tools_' in table 'TblUser' is DBNull.", e)
                End Try
            End Get
            Set
                ' After row.tools_ = "x", Istools_Null returns False and tools_ returns "x".
                Me(Me.tableTblUser.tools_Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Typed access to the cnx column. An empty cell makes the getter throw instead of
        ''' returning Nothing or an empty string.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property cnx() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblUser.cnxColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Message text names 'cnx' in 'TblUser'. The InvalidCastException that
                    ' triggered it stays available as InnerException.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'cnx' in table 'TblUser' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblUser.cnxColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Typed access to the enroll_ column, following the same cast-or-StrongTypingException
        ''' rule.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property enroll_() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblUser.enroll_Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'enroll_' in table 'TblUser' is DBNull.", e)
                End Try
            End Get
            Set
                ' Assigning here clears the DBNull state that Setenroll_Null puts in place.
                Me(Me.tableTblUser.enroll_Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Typed access to the del_ column. Reading while Isdel_Null is True throws.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property del_() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblUser.del_Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'del_' in table 'TblUser' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblUser.del_Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Typed access to the download_ column, with the same guarded cast on read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property download_() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblUser.download_Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'download_' in table 'TblUser' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblUser.download_Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Typed access to the upload_ column. Call Isupload_Null first when a row may lack this
        ''' value.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property upload_() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblUser.upload_Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'upload_' in table 'TblUser' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblUser.upload_Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Typed access to the usb_ column, with the same DBNull-to-StrongTypingException
        ''' translation on read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property usb_() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblUser.usb_Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'usb_' in table 'TblUser' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblUser.usb_Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Despite the name, time_ is stored and returned as String, not Date. Any parsing is left
        ''' to the caller.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property time_() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblUser.time_Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'time_' in table 'TblUser' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblUser.time_Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Typed access to the param column, using the same guarded cast.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property param() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblUser.paramColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'param' in table 'TblUser' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblUser.paramColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Typed access to the prvadmins column. Empty cells throw on read, so check
        ''' IsprvadminsNull first.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property prvadmins() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblUser.prvadminsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'prvadmins' in table 'TblUser' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblUser.prvadminsColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Typed access to the manualpnt column, the last string accessor in this row class.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property manualpnt() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblUser.manualpntColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'manualpnt' in table 'TblUser' is DBNull.", e)
                End Try
            End Get
            Set
                ' Goes through the same indexer as the other setters, so change events fire for
                ' manualpnt as well.
                Me(Me.tableTblUser.manualpntColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reports whether the User_Login cell holds DBNull, using DataRow.IsNull with the column
        ''' object. It never throws for an empty cell, which makes it the guard to call before any
        ''' typed read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsUser_LoginNull() As Boolean
            ' IsNull checks the current version of the cell. A value assigned but not yet accepted
            ' already counts.
            Return Me.IsNull(Me.tableTblUser.User_LoginColumn)
        End Function
        
        ''' <summary>
        ''' Clears User_Login by storing DBNull. Afterwards IsUser_LoginNull returns True.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetUser_LoginNull()
            ' Convert.DBNull is the same object as DBNull.Value. Storing it marks the cell empty
            ' and raises the usual column change events.
            Me(Me.tableTblUser.User_LoginColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Tests Pass for DBNull without the exception a typed read would raise on an empty cell.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPassNull() As Boolean
            Return Me.IsNull(Me.tableTblUser.PassColumn)
        End Function
        
        ''' <summary>
        ''' Empties the Pass cell. Assigning a value through the indexer later fills it again.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPassNull()
            Me(Me.tableTblUser.PassColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when the Ty_pe cell is DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTy_peNull() As Boolean
            Return Me.IsNull(Me.tableTblUser.Ty_peColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in Ty_pe so the database side receives NULL when the row is saved through
        ''' an adapter.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTy_peNull()
            Me(Me.tableTblUser.Ty_peColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when the config cell holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsconfigNull() As Boolean
            Return Me.IsNull(Me.tableTblUser.configColumn)
        End Function
        
        ''' <summary>
        ''' Empties the config cell by writing DBNull through the row indexer.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetconfigNull()
            Me(Me.tableTblUser.configColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' DBNull check for the ctrl column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsctrlNull() As Boolean
            Return Me.IsNull(Me.tableTblUser.ctrlColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in ctrl.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetctrlNull()
            Me(Me.tableTblUser.ctrlColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' DBNull check for the rpt column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsrptNull() As Boolean
            Return Me.IsNull(Me.tableTblUser.rptColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in rpt.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetrptNull()
            Me(Me.tableTblUser.rptColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' DBNull check for the sett column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IssettNull() As Boolean
            Return Me.IsNull(Me.tableTblUser.settColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in sett.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetsettNull()
            Me(Me.tableTblUser.settColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Guard for the opt getter. When this returns True, reading opt throws
        ''' StrongTypingException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsoptNull() As Boolean
            Return Me.IsNull(Me.tableTblUser.optColumn)
        End Function
        
        ''' <summary>
        ''' Clears opt. A later read of opt throws until a value is assigned again.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetoptNull()
            Me(Me.tableTblUser.optColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Guard for tools_. It returns True exactly when the tools_ getter would fail its cast.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Istools_Null() As Boolean
            Return Me.IsNull(Me.tableTblUser.tools_Column)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in tools_.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Settools_Null()
            Me(Me.tableTblUser.tools_Column) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Guard for the cnx getter.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IscnxNull() As Boolean
            Return Me.IsNull(Me.tableTblUser.cnxColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in cnx, so IscnxNull then returns True.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetcnxNull()
            Me(Me.tableTblUser.cnxColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Guard for the enroll_ getter.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isenroll_Null() As Boolean
            Return Me.IsNull(Me.tableTblUser.enroll_Column)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in enroll_.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setenroll_Null()
            Me(Me.tableTblUser.enroll_Column) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Guard for the del_ getter.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isdel_Null() As Boolean
            Return Me.IsNull(Me.tableTblUser.del_Column)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in del_.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setdel_Null()
            Me(Me.tableTblUser.del_Column) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Guard for the download_ getter.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isdownload_Null() As Boolean
            Return Me.IsNull(Me.tableTblUser.download_Column)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in download_.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setdownload_Null()
            Me(Me.tableTblUser.download_Column) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Guard for the upload_ getter.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isupload_Null() As Boolean
            Return Me.IsNull(Me.tableTblUser.upload_Column)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in upload_.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setupload_Null()
            Me(Me.tableTblUser.upload_Column) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Guard for the usb_ getter.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isusb_Null() As Boolean
            Return Me.IsNull(Me.tableTblUser.usb_Column)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in usb_.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setusb_Null()
            Me(Me.tableTblUser.usb_Column) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Guard for the time_ getter.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Istime_Null() As Boolean
            Return Me.IsNull(Me.tableTblUser.time_Column)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in time_.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Settime_Null()
            Me(Me.tableTblUser.time_Column) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Guard for the param getter.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsparamNull() As Boolean
            Return Me.IsNull(Me.tableTblUser.paramColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in param.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetparamNull()
            Me(Me.tableTblUser.paramColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Guard for the prvadmins getter.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsprvadminsNull() As Boolean
            Return Me.IsNull(Me.tableTblUser.prvadminsColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in prvadmins.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetprvadminsNull()
            Me(Me.tableTblUser.prvadminsColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Guard for the manualpnt getter.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsmanualpntNull() As Boolean
            Return Me.IsNull(Me.tableTblUser.manualpntColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in manualpnt, so IsmanualpntNull then returns True.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetmanualpntNull()
            Me(Me.tableTblUser.manualpntColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class V_CALENDARRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Rows are built only from a DataRowBuilder, which the DataTable supplies when it creates
        ''' or loads a row. Code outside the assembly cannot call this constructor directly and gets
        ''' rows through the table instead.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            ' Must run first. The base constructor attaches the row to its table, and the next
            ' line reads that table.
            MyBase.New(rb)
            ' Caches the owning table as V_CALENDARDataTable so accessors can use its named
            ' columns. If the builder belongs to a table of another type, the cast throws
            ' InvalidCastException and no row is created.
            Me.tableV_CALENDAR = CType(Me.Table,V_CALENDARDataTable)
        End Sub
        
        ''' <summary>
        ''' Typed access to cod_soc. Reading an empty cell throws StrongTypingException instead of
        ''' returning Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property cod_soc() As String
            Get
                Try 
                    ' The cast fails only for values that cannot become String. DBNull is the case
                    ' the message below is written for.
                    Return CType(Me(Me.tableV_CALENDAR.cod_socColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'cod_soc' in table 'V_CALENDAR' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores the value through the DataRow indexer, so V_CALENDAR's change events and
                ' row versioning apply.
                Me(Me.tableV_CALENDAR.cod_socColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Typed access to Lib_Soc, following the same cast-or-throw read rule.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Lib_Soc() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_CALENDAR.Lib_SocColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Lib_Soc' in table 'V_CALENDAR' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_CALENDAR.Lib_SocColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Typed access to mat_pers. An empty cell raises StrongTypingException naming 'mat_pers'.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property mat_pers() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_CALENDAR.mat_persColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mat_pers' in table 'V_CALENDAR' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_CALENDAR.mat_persColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' enroll_id is typed as String here, so numeric-looking identifiers come back as text and
        ''' are compared as text.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property enroll_id() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_CALENDAR.enroll_idColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'enroll_id' in table 'V_CALENDAR' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_CALENDAR.enroll_idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Typed access to nom_pers, using the same guarded cast.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property nom_pers() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_CALENDAR.nom_persColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'nom_pers' in table 'V_CALENDAR' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_CALENDAR.nom_persColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Typed access to cod_dep. Only the code string is returned; no lookup is done here.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property cod_dep() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_CALENDAR.cod_depColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'cod_dep' in table 'V_CALENDAR' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_CALENDAR.cod_depColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Typed access to lib_dep, read and written like the other string columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property lib_dep() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_CALENDAR.lib_depColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'lib_dep' in table 'V_CALENDAR' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_CALENDAR.lib_depColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Typed access to cod_srv, with the same DBNull-to-StrongTypingException rule.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property cod_srv() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_CALENDAR.cod_srvColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'cod_srv' in table 'V_CALENDAR' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_CALENDAR.cod_srvColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Typed access to lib_srv, read and written like the other string columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property lib_srv() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_CALENDAR.lib_srvColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'lib_srv' in table 'V_CALENDAR' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_CALENDAR.lib_srvColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' JOUR returns a Date, a value type, so an empty cell can never come back as Nothing. It
        ''' always ends in the StrongTypingException below.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property JOUR() As Date
            Get
                Try 
                    ' CType of a stored DateTime to Date succeeds. CType of DBNull.Value throws
                    ' InvalidCastException, which the Catch converts.
                    Return CType(Me(Me.tableV_CALENDAR.JOURColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'JOUR' in table 'V_CALENDAR' is DBNull.", e)
                End Try
            End Get
            Set
                ' The assigned Date is boxed into the cell. Date has no null, so this setter can
                ' never store DBNull.
                Me(Me.tableV_CALENDAR.JOURColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Typed access to COD_MOTIF. An empty cell throws on read like the other string columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property COD_MOTIF() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_CALENDAR.COD_MOTIFColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COD_MOTIF' in table 'V_CALENDAR' is DBNull.", e)
                End Try
            End Get
            Set
                ' Writes COD_MOTIF through the row indexer, the same path every setter in this row
                ' class uses.
                Me(Me.tableV_CALENDAR.COD_MOTIFColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
