Namespace My.Resources

    ''' <summary>
    ''' A strongly typed resource class for looking up the strings and images of Resources.resx.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        ''' <summary>
        ''' The cached ResourceManager instance used by this class.
        ''' </summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("LoanCalculator.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        ''' <summary>
        ''' Overrides the current thread's CurrentUICulture for all lookups through this class.
        ''' </summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property CalculatorBig() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CalculatorBig", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ExcelIcon() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ExcelIcon", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PrinterBig() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("PrinterBig", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ApplicationTitle() As String
            Get
                Return ResourceManager.GetString("ApplicationTitle", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MonoApplicationTitle() As String
            Get
                Return ResourceManager.GetString("MonoApplicationTitle", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RequiredError() As String
            Get
                Return ResourceManager.GetString("RequiredError", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MsgBoxPrintErrorInfo() As String
            Get
                Return ResourceManager.GetString("MsgBoxPrintErrorInfo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MsgBoxXlsErrorInfo() As String
            Get
                Return ResourceManager.GetString("MsgBoxXlsErrorInfo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MsgBoxNotAvaliable() As String
            Get
                Return ResourceManager.GetString("MsgBoxNotAvaliable", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MsgBoxNotValidPrinter() As String
            Get
                Return ResourceManager.GetString("MsgBoxNotValidPrinter", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PrintLoanAmount() As String
            Get
                Return ResourceManager.GetString("PrintLoanAmount", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PrintRate() As String
            Get
                Return ResourceManager.GetString("PrintRate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PrintNumberOfMonths() As String
            Get
                Return ResourceManager.GetString("PrintNumberOfMonths", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PrintTaxSavings() As String
            Get
                Return ResourceManager.GetString("PrintTaxSavings", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PrintTaxSavingsAmount() As String
            Get
                Return ResourceManager.GetString("PrintTaxSavingsAmount", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PaintFontFamily() As String
            Get
                Return ResourceManager.GetString("PaintFontFamily", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SaveFileDialogFilter() As String
            Get
                Return ResourceManager.GetString("SaveFileDialogFilter", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DividerCSVFile() As String
            Get
                Return ResourceManager.GetString("DividerCSVFile", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MsgBoxCsvFileData() As String
            Get
                Return ResourceManager.GetString("MsgBoxCsvFileData", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MsgBoxXlsExcelByColl() As String
            Get
                Return ResourceManager.GetString("MsgBoxXlsExcelByColl", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MessageBoxLicenseCaption() As String
            Get
                Return ResourceManager.GetString("MessageBoxLicenseCaption", resourceCulture)
            End Get
        End Property

    End Module

End Namespace
