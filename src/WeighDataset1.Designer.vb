Option Strict Off
Option Explicit On

Partial Public Class WeighDataset
    Inherits Global.System.Data.DataSet
    
    Partial Public Class OTHER_EXPENSESRow
        Inherits Global.System.Data.DataRow
        
        Private tableOTHER_EXPENSES As OTHER_EXPENSESDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetpurposeNull()
            Me(Me.tableOTHER_EXPENSES.purposeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdebitNull() As Boolean
            Return Me.IsNull(Me.tableOTHER_EXPENSES.debitColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdebitNull()
            Me(Me.tableOTHER_EXPENSES.debitColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscreditNull() As Boolean
            Return Me.IsNull(Me.tableOTHER_EXPENSES.creditColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcreditNull()
            Me(Me.tableOTHER_EXPENSES.creditColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsamounttypeNull() As Boolean
            Return Me.IsNull(Me.tableOTHER_EXPENSES.amounttypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetamounttypeNull()
            Me(Me.tableOTHER_EXPENSES.amounttypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMindateNull() As Boolean
            Return Me.IsNull(Me.tableOTHER_EXPENSES.MindateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMindateNull()
            Me(Me.tableOTHER_EXPENSES.MindateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMaxDateNull() As Boolean
            Return Me.IsNull(Me.tableOTHER_EXPENSES.MaxDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMaxDateNull()
            Me(Me.tableOTHER_EXPENSES.MaxDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotIncNull() As Boolean
            Return Me.IsNull(Me.tableOTHER_EXPENSES.TotIncColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotIncNull()
            Me(Me.tableOTHER_EXPENSES.TotIncColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotExpNull() As Boolean
            Return Me.IsNull(Me.tableOTHER_EXPENSES.TotExpColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotExpNull()
            Me(Me.tableOTHER_EXPENSES.TotExpColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDIffNull() As Boolean
            Return Me.IsNull(Me.tableOTHER_EXPENSES.DIffColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDIffNull()
            Me(Me.tableOTHER_EXPENSES.DIffColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscashbalNull() As Boolean
            Return Me.IsNull(Me.tableOTHER_EXPENSES.cashbalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcashbalNull()
            Me(Me.tableOTHER_EXPENSES.cashbalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsbankbalNull() As Boolean
            Return Me.IsNull(Me.tableOTHER_EXPENSES.bankbalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetbankbalNull()
            Me(Me.tableOTHER_EXPENSES.bankbalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstotamtNull() As Boolean
            Return Me.IsNull(Me.tableOTHER_EXPENSES.totamtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettotamtNull()
            Me(Me.tableOTHER_EXPENSES.totamtColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class PAYMENTRow
        Inherits Global.System.Data.DataRow
        
        Private tablePAYMENT As PAYMENTDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePAYMENT = CType(Me.Table,PAYMENTDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SLNO() As String
            Get
                Try 
                    Return CType(Me(Me.tablePAYMENT.SLNOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SLNO' in table 'PAYMENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePAYMENT.SLNOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _DATE() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePAYMENT.DATEColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DATE' in table 'PAYMENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePAYMENT.DATEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PURPOSE() As String
            Get
                Try 
                    Return CType(Me(Me.tablePAYMENT.PURPOSEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PURPOSE' in table 'PAYMENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePAYMENT.PURPOSEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property INCHARGE() As String
            Get
                Try 
                    Return CType(Me(Me.tablePAYMENT.INCHARGEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'INCHARGE' in table 'PAYMENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePAYMENT.INCHARGEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BANKNAME() As String
            Get
                Try 
                    Return CType(Me(Me.tablePAYMENT.BANKNAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BANKNAME' in table 'PAYMENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePAYMENT.BANKNAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRANCH() As String
            Get
                Try 
                    Return CType(Me(Me.tablePAYMENT.BRANCHColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BRANCH' in table 'PAYMENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePAYMENT.BRANCHColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ACCOUNTNO() As String
            Get
                Try 
                    Return CType(Me(Me.tablePAYMENT.ACCOUNTNOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ACCOUNTNO' in table 'PAYMENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePAYMENT.ACCOUNTNOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MODE() As String
            Get
                Try 
                    Return CType(Me(Me.tablePAYMENT.MODEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MODE' in table 'PAYMENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePAYMENT.MODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AMOUNT() As Double
            Get
                Try 
                    Return CType(Me(Me.tablePAYMENT.AMOUNTColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AMOUNT' in table 'PAYMENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePAYMENT.AMOUNTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CHEQUENO() As String
            Get
                Try 
                    Return CType(Me(Me.tablePAYMENT.CHEQUENOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CHEQUENO' in table 'PAYMENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePAYMENT.CHEQUENOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CHEQUEDATE() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePAYMENT.CHEQUEDATEColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CHEQUEDATE' in table 'PAYMENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePAYMENT.CHEQUEDATEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CHEQUEAMOUNT() As Double
            Get
                Try 
                    Return CType(Me(Me.tablePAYMENT.CHEQUEAMOUNTColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CHEQUEAMOUNT' in table 'PAYMENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePAYMENT.CHEQUEAMOUNTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PAYMODE() As String
            Get
                Try 
                    Return CType(Me(Me.tablePAYMENT.PAYMODEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PAYMODE' in table 'PAYMENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePAYMENT.PAYMODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FDATE() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePAYMENT.FDATEColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FDATE' in table 'PAYMENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePAYMENT.FDATEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TODATE() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePAYMENT.TODATEColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TODATE' in table 'PAYMENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePAYMENT.TODATEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GRANDTOT() As Double
            Get
                Try 
                    Return CType(Me(Me.tablePAYMENT.GRANDTOTColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GRANDTOT' in table 'PAYMENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePAYMENT.GRANDTOTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TOTAMT() As Double
            Get
                Try 
                    Return CType(Me(Me.tablePAYMENT.TOTAMTColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TOTAMT' in table 'PAYMENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePAYMENT.TOTAMTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CHQTOTAMT() As Double
            Get
                Try 
                    Return CType(Me(Me.tablePAYMENT.CHQTOTAMTColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CHQTOTAMT' in table 'PAYMENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePAYMENT.CHQTOTAMTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property REPORTNAME() As String
            Get
                Try 
                    Return CType(Me(Me.tablePAYMENT.REPORTNAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'REPORTNAME' in table 'PAYMENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePAYMENT.REPORTNAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSLNONull() As Boolean
            Return Me.IsNull(Me.tablePAYMENT.SLNOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSLNONull()
            Me(Me.tablePAYMENT.SLNOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_DATENull() As Boolean
            Return Me.IsNull(Me.tablePAYMENT.DATEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_DATENull()
            Me(Me.tablePAYMENT.DATEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPURPOSENull() As Boolean
            Return Me.IsNull(Me.tablePAYMENT.PURPOSEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPURPOSENull()
            Me(Me.tablePAYMENT.PURPOSEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsINCHARGENull() As Boolean
            Return Me.IsNull(Me.tablePAYMENT.INCHARGEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetINCHARGENull()
            Me(Me.tablePAYMENT.INCHARGEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBANKNAMENull() As Boolean
            Return Me.IsNull(Me.tablePAYMENT.BANKNAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBANKNAMENull()
            Me(Me.tablePAYMENT.BANKNAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBRANCHNull() As Boolean
            Return Me.IsNull(Me.tablePAYMENT.BRANCHColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBRANCHNull()
            Me(Me.tablePAYMENT.BRANCHColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsACCOUNTNONull() As Boolean
            Return Me.IsNull(Me.tablePAYMENT.ACCOUNTNOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetACCOUNTNONull()
            Me(Me.tablePAYMENT.ACCOUNTNOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMODENull() As Boolean
            Return Me.IsNull(Me.tablePAYMENT.MODEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMODENull()
            Me(Me.tablePAYMENT.MODEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAMOUNTNull() As Boolean
            Return Me.IsNull(Me.tablePAYMENT.AMOUNTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAMOUNTNull()
            Me(Me.tablePAYMENT.AMOUNTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCHEQUENONull() As Boolean
            Return Me.IsNull(Me.tablePAYMENT.CHEQUENOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCHEQUENONull()
            Me(Me.tablePAYMENT.CHEQUENOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCHEQUEDATENull() As Boolean
            Return Me.IsNull(Me.tablePAYMENT.CHEQUEDATEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCHEQUEDATENull()
            Me(Me.tablePAYMENT.CHEQUEDATEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCHEQUEAMOUNTNull() As Boolean
            Return Me.IsNull(Me.tablePAYMENT.CHEQUEAMOUNTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCHEQUEAMOUNTNull()
            Me(Me.tablePAYMENT.CHEQUEAMOUNTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPAYMODENull() As Boolean
            Return Me.IsNull(Me.tablePAYMENT.PAYMODEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPAYMODENull()
            Me(Me.tablePAYMENT.PAYMODEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFDATENull() As Boolean
            Return Me.IsNull(Me.tablePAYMENT.FDATEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFDATENull()
            Me(Me.tablePAYMENT.FDATEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTODATENull() As Boolean
            Return Me.IsNull(Me.tablePAYMENT.TODATEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTODATENull()
            Me(Me.tablePAYMENT.TODATEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGRANDTOTNull() As Boolean
            Return Me.IsNull(Me.tablePAYMENT.GRANDTOTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGRANDTOTNull()
            Me(Me.tablePAYMENT.GRANDTOTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTOTAMTNull() As Boolean
            Return Me.IsNull(Me.tablePAYMENT.TOTAMTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTOTAMTNull()
            Me(Me.tablePAYMENT.TOTAMTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCHQTOTAMTNull() As Boolean
            Return Me.IsNull(Me.tablePAYMENT.CHQTOTAMTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCHQTOTAMTNull()
            Me(Me.tablePAYMENT.CHQTOTAMTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsREPORTNAMENull() As Boolean
            Return Me.IsNull(Me.tablePAYMENT.REPORTNAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetREPORTNAMENull()
            Me(Me.tablePAYMENT.REPORTNAMEColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class TaxRow
        Inherits Global.System.Data.DataRow
        
        Private tableTax As TaxDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTax = CType(Me.Table,TaxDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PNO() As String
            Get
                Try 
                    Return CType(Me(Me.tableTax.PNOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PNO' in table 'Tax' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTax.PNOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _Date() As String
            Get
                Try 
                    Return CType(Me(Me.tableTax.DateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Date' in table 'Tax' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTax.DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TIN() As String
            Get
                Try 
                    Return CType(Me(Me.tableTax.TINColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TIN' in table 'Tax' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTax.TINColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Distributor() As String
            Get
                Try 
                    Return CType(Me(Me.tableTax.DistributorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Distributor' in table 'Tax' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTax.DistributorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Address() As String
            Get
                Try 
                    Return CType(Me(Me.tableTax.AddressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Address' in table 'Tax' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTax.AddressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Taxable() As String
            Get
                Try 
                    Return CType(Me(Me.tableTax.TaxableColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Taxable' in table 'Tax' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTax.TaxableColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
