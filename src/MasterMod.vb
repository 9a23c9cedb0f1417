' Holds the program's shared configuration as module-level fields and fills it either from a
' line-based settings file or from fixed defaults. CONF_LOCAL_open reads up to sixteen lines into
' an array, drops the first character of each, and assigns positions 0 to 11 to the company,
' country, currency, taxpayer and VAT fields, then calls CoContribuy to derive IsContribuyente.
' CONF_LOCAL_Def sets the same fields to built-in values. CountryFormat reads IntCountry, so it
' should run after one of those two, and sets eDec, which Cambiadecimales turns into a separator
' character code.
Imports System.Text

Module MasterMod

    ''' <summary>
    ''' Leading part of the settings path: CONF_LOCAL_open appends Empfolder and "Data\miconfi.ini"
    ''' to it.
    ''' </summary>
    Friend RGlobaL As String
    Friend RLocaL As String

    'Informacion de Software
    Friend Const SoftName As String = ("Sistemas DordaBex - Etiquetas")
    Friend Const Publicity As String = (" Soluciones Profesionales en Software Administrativo Comercial y Especializado.  Visitenos en www.dordabex.com")
    Friend Const localVert As String = "1.0.0 - 24NV15"

    ''' <summary>
    ''' Returns True after reading and assigning. Any exception, such as a missing file or too many
    ''' lines, closes the file number and returns False.
    ''' </summary>
    Friend Function CONF_LOCAL_open() As Boolean
        Dim reader As Integer
        Dim ruta As String = RGlobaL & Empfolder & "Data\miconfi.ini"
        ' Indices 0 to 15 hold sixteen lines. A seventeenth line raises an out-of-range exception,
        ' which the Catch turns into False. A file shorter than twelve lines leaves later slots as
        ' Nothing.
        Dim conf(15) As String
        ' The number is kept so that both the success path and the Catch close the same file.
        Dim numeroArchivo As Short = FreeFile()
        Try
            FileOpen(numeroArchivo, ruta, OpenMode.Input)
            While Not EOF(numeroArchivo)
                ' Each value starts at the second character, so a line "xJ123" yields "J123". An
                ' empty line yields "".
                conf(reader) = Mid(LineInput(numeroArchivo), 2)
                reader += 1
            End While
            ' The builder is cleared before appending, so calling this more than once does not
            ' concatenate names.
            NombreEmpresa.Length = 0
            NombreEmpresa.Append(conf(0))
            RifEmpresa.Length = 0
            RifEmpresa.Append(conf(1))
            IntCountry = conf(2)
            Mone = conf(3)
            IDPAIS = conf(4)
            IVAPAIS = conf(5)
            monesimb = conf(6)
            eMyContribuyentE = conf(7)
            ' Must come after eMyContribuyentE is assigned, because IsContribuyente is derived
            ' from it.
            CoContribuy(eMyContribuyentE)
            ' A non-numeric or missing entry leaves the previous rate in place instead of raising
            ' a conversion error.
            If IsNumeric(conf(8)) Then VatRate1 = CDbl(conf(8))
            If IsNumeric(conf(9)) Then VatRate2 = CDbl(conf(9))
            If IsNumeric(conf(10)) Then VatRate3 = CDbl(conf(10))
            ' Val reads only a leading number: "1" or "2abc" enable VAT, while "0", "" or a
            ' missing line disable it.
            If Val(conf(11)) > 0 Then yesiva = True Else yesiva = False
            reader = 0
            FileClose(numeroArchivo)
            Return True
        Catch ex As Exception
            ' Failures in opening or reading happen before any field is assigned, so they leave
            ' the current configuration unchanged.
            FileClose(numeroArchivo)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The match is exact and case-sensitive. Only the FORMAL and NO SUJETO texts give False. Any
    ''' other value, including an unknown or empty one, gives True.
    ''' </summary>
    Friend Sub CoContribuy(lup As String)

        If lup = "CONTRIBUYENTE ORDINARIO" Then
            IsContribuyente = True
        ElseIf lup = "CONTRIBUYENTE FORMAL" Then
            IsContribuyente = False
        ElseIf lup = "CONTRIBUYENTE NO SUJETO" Then
            IsContribuyente = False
        Else
            IsContribuyente = True
        End If

    End Sub

    ''' <summary>
    ''' Sets the same fields as CONF_LOCAL_open, with values that satisfy CountryFormat's Venezuela
    ''' branch, and always returns True.
    ''' </summary>
    Friend Function CONF_LOCAL_Def() As Boolean
        NombreEmpresa.Length = 0
        NombreEmpresa.Append("Sistemas DordaBex")
        RifEmpresa.Length = 0
        RifEmpresa.Append("J100000000")
        IntCountry = "REPUBLICA BOLIVARIANA DE VENEZUELA"
        Mone = "Bs."
        IDPAIS = "RIF"
        IVAPAIS = "IVA"
        monesimb = "VEB"
        IsContribuyente = True
        eMyContribuyentE = "CONTRIBUYENTE ORDINARIO"
        VatRate1 = 12
        VatRate2 = 0
        VatRate3 = 0
        yesiva = True
        Return True
    End Function

    ''' <summary>
    ''' Folder segment placed between RGlobaL and "Data\miconfi.ini" when building the settings
    ''' path.
    ''' </summary>
    Friend Empfolder As String = "Path\"

    Friend yesiva As Boolean
    Friend VatRate1, VatRate2, VatRate3 As Double
    Friend Mone As String
    Friend IDPAIS As String
    Friend IVAPAIS As String
    Friend monesimb As String
    Friend IntCountry As String
    Friend OwnerIdentity, eMyContribuyentE As String
    Friend NombreEmpresa As New StringBuilder, RifEmpresa As New StringBuilder, DirEmpresa As New StringBuilder, TelEmpresa As New StringBuilder, fantasia As New StringBuilder
    Friend IsContribuyente As Boolean

    Friend eDec As Boolean

    ''' <summary>
    ''' The argument is ignored. The result depends only on eDec: 46 is the ASCII code for "." and
    ''' 44 for ",".
    ''' </summary>
    Friend Function Cambiadecimales(ByVal di1 As String) As Short
        If eDec = True Then Return 46 Else Return 44
    End Function

    ''' <summary>
    ''' IntCountry is compared exactly against fixed uppercase names. Val always parses "." as the
    ''' decimal point, so Val("1500.15") is 1500.15. CStr then formats that value with the current
    ''' culture, giving "1500,15" under a comma-decimal setting. Comparing the result detects the
    ''' regional separator. Warnings are only shown; eDec is still set.
    ''' </summary>
    Friend Sub CountryFormat()
        ' Mid on a Date converts it with the current short-date format and takes the third
        ' character. For "24-11-2015" that character is "-", which flags a dash-separated setting.
        Dim hoy = DateAndTime.Today.Date

        If IntCountry = "ARGENTINA" Then
            If CStr(Val("1500.15")) <> "1500,15" Then MsgBox("¡La configuración Regional del programa es inadecuada" & vbNewLine & _
                                                   "El Separador decimal debe ser (,) y el de miles (.)", MsgBoxStyle.Critical, "Configuración Regional (" & IntCountry & ")")
            If Mid(hoy, 3, 1) = "-" Then MsgBox("¡La configuración Regional de Fecha es incorrecta al Pais" & vbNewLine & _
                                                  "La fecha debeía estar en Formato (dd/MM/yyyy) y esta en (dd-MM-yyyy)", MsgBoxStyle.Critical, "Configuración Regional de Fecha")
            eDec = False
        ElseIf IntCountry = "CHILE" Then
            If CStr(Val("1500.15")) <> "1500,15" Then MsgBox("¡La configuración Regional del programa es inadecuada" & vbNewLine & _
                                                   "El Separador decimal debe ser (,) y el de miles (.)", MsgBoxStyle.Critical, "Configuración Regional (" & IntCountry & ")")
            ' Chile's check is the reverse of the others: it warns when the separator is "/",
            ' because dashes are expected there.
            If Mid(hoy, 3, 1) = "/" Then MsgBox("¡La configuración Regional de Fecha es incorrecta al Pais" & vbNewLine & _
                                                  "La fecha debeía estar en Formato (dd-MM-yyyy) y esta en (dd/MM/yyyy)", MsgBoxStyle.Critical, "Configuración Regional de Fecha")
            eDec = False
        ElseIf IntCountry = "ECUADOR" Then
            If CStr(Val("1500.15")) <> "1500,15" Then MsgBox("¡La configuración Regional del programa es inadecuada" & vbNewLine & _
                                                   "El Separador decimal debe ser (,) y el de miles (.)", MsgBoxStyle.Critical, "Configuración Regional (" & IntCountry & ")")
            If Mid(hoy, 3, 1) = "-" Then MsgBox("¡La configuración Regional de Fecha es incorrecta al Pais" & vbNewLine & _
                                                  "La fecha debeía estar en Formato (dd/MM/yyyy) y esta en (dd-MM-yyyy)", MsgBoxStyle.Critical, "Configuración Regional de Fecha")
            eDec = False
        ElseIf IntCountry = "COLOMBIA" Then
            If CStr(Val("1500.15")) <> "1500,15" Then MsgBox("¡La configuración Regional del programa es inadecuada" & vbNewLine & _
                                                   "El Separador decimal debe ser (,) y el de miles (.)", MsgBoxStyle.Critical, "Configuración Regional (" & IntCountry & ")")
            If Mid(hoy, 3, 1) = "-" Then MsgBox("¡La configuración Regional de Fecha es incorrecta al Pais" & vbNewLine & _
                                                  "La fecha debeía estar en Formato (dd/MM/yyyy) y esta en (dd-MM-yyyy)", MsgBoxStyle.Critical, "Configuración Regional de Fecha")
            eDec = False
        ElseIf IntCountry = "COSTA RICA" Then
            ' Costa Rica checks only the decimal separator and does not test the date format.
            If CStr(Val("1500.15")) <> "1500,15" Then MsgBox("¡La configuración Regional del programa es inadecuada" & vbNewLine & _
                                                   "El Separador decimal debe ser (,) y el de miles (.)", MsgBoxStyle.Critical, "Configuración Regional (" & IntCountry & ")")
            eDec = False
        ElseIf IntCountry = "REPUBLICA BOLIVARIANA DE VENEZUELA" Then
            If CStr(Val("1500.15")) <> "1500,15" Then MsgBox("¡La configuración Regional del programa es inadecuada" & vbNewLine & _
                                                   "El Separador decimal debe ser (,) y el de miles (.)", MsgBoxStyle.Critical, "Configuración Regional")
            If Mid(hoy, 3, 1) = "-" Then MsgBox("¡La configuración Regional de Fecha es incorrecta al Pais" & vbNewLine & _
                                                  "La fecha debeía estar en Formato (dd/MM/yyyy) y esta en (dd-MM-yyyy)", MsgBoxStyle.Critical, "Configuración Regional de Fecha")
            eDec = False
        ElseIf IntCountry = "ESTADOS UNIDOS" Then
            If CStr(Val("1500.15")) <> "1500.15" Then MsgBox("¡La configuración Regional del programa es inadecuada" & vbNewLine & _
                                                  "El Separador decimal debe ser (.) y el de miles (,)", MsgBoxStyle.Critical, "Configuración Regional (" & IntCountry & ")")
            If Mid(hoy, 3, 1) = "-" Then MsgBox("¡La configuración Regional de Fecha es incorrecta al Pais" & vbNewLine & _
                                                  "La fecha debeía estar en Formato (dd/MM/yyyy) y esta en (dd-MM-yyyy)", MsgBoxStyle.Critical, "Configuración Regional de Fecha")
            eDec = True
        ElseIf IntCountry = "MEXICO" Then
            If CStr(Val("1500.15")) <> "1500.15" Then MsgBox("¡La configuración Regional del programa es inadecuada" & vbNewLine & _
                                                  "El Separador decimal debe ser (.) y el de miles (,)", MsgBoxStyle.Critical, "Configuración Regional (" & IntCountry & ")")
            If Mid(hoy, 3, 1) = "-" Then MsgBox("¡La configuración Regional de Fecha es incorrecta al Pais" & vbNewLine & _
                                                  "La fecha debeía estar en Formato (dd/MM/yyyy) y esta en (dd-MM-yyyy)", MsgBoxStyle.Critical, "Configuración Regional de Fecha")
            eDec = True
        ElseIf IntCountry = "PERU" Then
            If CStr(Val("1500.15")) <> "1500.15" Then MsgBox("¡La configuración Regional del programa es inadecuada" & vbNewLine & _
                                                  "El Separador decimal debe ser (.) y el de miles (,)", MsgBoxStyle.Critical, "Configuración Regional (" & IntCountry & ")")
            If Mid(hoy, 3, 1) = "-" Then MsgBox("¡La configuración Regional de Fecha es incorrecta al Pais" & vbNewLine & _
                                                  "La fecha debeía estar en Formato (dd/MM/yyyy) y esta en (dd-MM-yyyy)", MsgBoxStyle.Critical, "Configuración Regional de Fecha")
            eDec = True
        Else
            eDec = True
        End If
    End Sub
    Friend dectot As Integer = 2
    Friend MyColorDordaBex As Color = Color.MidnightBlue
End Module
