Imports System.Data.SQLite

Namespace Support
''' <summary>
''' The bill settings read from the INI file and used by the grid and the report.
''' </summary>
Public Class SettingsModule
    Public Class Settings
        Public Shared Property Text1 As String
        Public Shared Property Text2 As String
        Public Shared Property Text3 As String
        Public Shared Property Text4 As String
        Public Shared Property Text5 As String
        Public Shared Property Text6 As String
        Public Shared Property Text7 As String
        Public Shared Property Text8 As String
        Public Shared Property Number1 As Double
        Public Shared Property Number2 As Double
        Public Shared Property Number3 As Double
        Public Shared Property Flag1 As Boolean
        Public Shared Property Flag2 As Boolean
        Public Shared Property Flag3 As Boolean
        Public Shared Property Flag4 As Boolean
        ''' <summary>A fee's name, its switch and its amount, for each of the three extra fees.</summary>
        Public Shared Property ExtraText1 As String
        Public Shared Property ExtraText2 As String
        Public Shared Property ExtraText3 As String
        Public Shared Property ExtraFlag1 As Boolean
        Public Shared Property ExtraFlag2 As Boolean
        Public Shared Property ExtraFlag3 As Boolean
        Public Shared Property ExtraNumber1 As Double
        Public Shared Property ExtraNumber2 As Double
        Public Shared Property ExtraNumber3 As Double
        Public Shared Property ReportText As String
        Public Shared Property ActualQuantityMode As Boolean
        Public Shared Property ChangeProfile As Boolean
        Public Shared Property ProfileDate As Boolean
        Public Shared Property MinPriceCaption As String
        Public Shared Property MaxPriceCaption As String
        Public Shared Property DiscountPriceCaption As String
        Public Shared Property CompanyName As String
        Public Shared Property CompanyAddress As String
        Public Shared Property CompanyPhone As String
        Public Shared Property ContractNo As String = ""
        Public Shared Property ReceiptNo As String = ""
        Public Shared Property HeaderLine1 As String
        Public Shared Property HeaderLine2 As String
        Public Shared Property HeaderLine3 As String
        Public Shared Property LogoFile As String = ""
        Public Shared Property ShowSignature As Boolean
    End Class
End Class

''' <summary>
''' State shared by the main window and the report while bills are printed.
''' </summary>
Public Class SettingsState
    Public Shared Property FirstTime As Boolean = True
    Public Shared Property IsChanged As Boolean
    Public Shared Property IsActive As Boolean
    Public Shared Property IsReprint As Boolean
    Public Shared Property IsDuplicate As Boolean
    Public Shared Property BillType As Integer
    Public Shared Property PageLimit As Integer
    Public Shared Property StartNumber As Integer
    Public Shared Property SelectedRowIndex As Integer
    Public Shared Property curRowIndex As Integer
    Public Shared Property isADO As Boolean
    Public Shared Property isADOReOrder As Boolean
    Public Shared Property isLoaisoR As Boolean
End Class

''' <summary>
''' The open bill data file and what was read from it.
''' </summary>
Public Class ImportContext
    Public Shared Property Connection As SQLiteConnection
    Public Shared Property Command As SQLiteCommand
    Public Shared Property Reader As SQLiteDataReader
    Public Shared Property SqlText As String
    Public Shared Property sQuery As String
    Public Shared Property Table As DataTable
    Public Shared Property BillTable As DataTable
    Public Shared Property PeriodAdapter As SQLiteDataAdapter
    Public Shared Property PeriodData As DataSet

    Public Shared ReadOnly Property AppFolder As String
        Get
            Return Application.StartupPath
        End Get
    End Property

    Public Shared ReadOnly Property AppPath As String
        Get
            Return Application.StartupPath & "\"
        End Get
    End Property

    Public Shared ReadOnly Property SignPicFolder As String
        Get
            Return Application.StartupPath
        End Get
    End Property

    ''' <summary>
    ''' Points Connection at a SQLite file. The callers open it when they need it.
    ''' </summary>
    Public Shared Sub OpenDatabase(fileName As String)
        Connection = New SQLiteConnection("Data Source=" & fileName)
    End Sub
End Class

''' <summary>
''' The program's own forms and computer, as My.Forms and My.Computer give them.
''' </summary>
Public Class ApplicationHost
    Public Class FormSet
        Public ReadOnly Property MainForm As frmMainBill
            Get
                Return My.Forms.frmMainBill
            End Get
        End Property

        Public ReadOnly Property PaymentForm As frmPayment
            Get
                Return My.Forms.frmPayment
            End Get
        End Property
    End Class

    Public Shared ReadOnly Property Forms As New FormSet

    Public Shared ReadOnly Property Computer As Microsoft.VisualBasic.Devices.Computer
        Get
            Return My.Computer
        End Get
    End Property
End Class

''' <summary>
''' The folder the page images were last saved to.
''' </summary>
Public Class VariableKey
    Public Shared Property KeyStorageFolder As String = ""
End Class

''' <summary>
''' File extensions and filters of the export dialogs.
''' </summary>
Public Class FileExtension
    Public Const XLS As String = "xls"
    Public Const XLSorXLSX As String = "Excel (*.xls;*.xlsx)|*.xls;*.xlsx"
End Class
End Namespace
