Imports NBioBSPCOMLib
Imports System


Module NSDK
    Private fir_convertido As String
    'Inicializar SDK
    Private hay_fir_convertido As Boolean
    Dim objNBioBSP As NBioBSPCOMLib.NBioBSP
    Dim objNSearch As NBioBSPCOMLib.INSearch
    Dim objDevice As NBioBSPCOMLib.IDevice
    Dim objExtraction As NBioBSPCOMLib.IExtraction
    Dim objMatching As NBioBSPCOMLib.IMatching
    Dim objFPData As NBioBSPCOMLib.IFPData
    ''' <summary>
    ''' This must run before any other NSDK_ routine, because every one of them uses the objects
    ''' created here.
    ''' </summary>
    Public Function NSDK_Ini() As String
        Dim uuid As System.Guid
        uuid = New System.Guid("F66B9251-67CA-4D78-90A3-28C2BFAE89BF")
        ' Under Mono there is no COM (creating the class from its CLSID aborts the runtime): the
        ' stand-in reader of stubs/lector_huellas takes its place.
        If System.Type.GetType("Mono.Runtime") IsNot Nothing Then
            objNBioBSP = New NBioBSPCOMLib.LectorHuellas()
        Else
            ' The SDK object is created at run time from its CLSID.
            objNBioBSP = CType(System.Activator.CreateInstance(System.Type.GetTypeFromCLSID(uuid)), NBioBSPCOMLib.NBioBSP)
        End If
        objNSearch = objNBioBSP.NSearch
        objDevice = objNBioBSP.Device
        objExtraction = objNBioBSP.Extraction
        objMatching = objNBioBSP.Matching
        objFPData = objNBioBSP.FPData
        objDevice.Enumerate()
    End Function
    ''' <summary>
    ''' After this, every NSDK_ call fails until NSDK_Ini runs again.
    ''' </summary>
    Public Sub NSDK_Fin()
        objDevice = Nothing
        objExtraction = Nothing
        objMatching = Nothing
        objFPData = Nothing
        objNSearch = Nothing
        objNBioBSP = Nothing
    End Sub
    'Cargar base de datos de huellas desde archivo
    Public Function NSDK_LoadDB(ByVal szFileName As String) As Byte
        Dim err As Byte = 0
        ' The SDK reports failure through ErrorCode, not an exception, so it is read after each
        ' call and mapped to 0 for success and 1 for failure.
        objNSearch.LoadDBFromFile(szFileName)
        If (objNSearch.ErrorCode <> 0) Then err = 1
        Return err
    End Function
    'Guardar base de datos de huellas a archivo
    Public Function NSDK_SaveDB(ByVal szFileName As String) As Byte
        Dim err As Byte = 0
        objNSearch.SaveDBToFile(szFileName)
        If (objNSearch.ErrorCode <> 0) Then err = 1
        Return err
    End Function

    ' Agregar Huella 
    Public Function NSDK_AddFIR(ByVal sUserFIR As String, ByVal iUserID As Integer) As Byte
        Dim err As Byte = 0, userd As String, lngUserID As Long

        lngUserID = iUserID
        ' The duplicate check identifies at security level 5 and returns 2 on any match. When
        ' hay_fir_convertido is True, it checks the last converted print instead of sUserFIR.
        userd = NDSK_IdentifyUser(sUserFIR, 5)
        If userd = "" Then
            'agregar finger a base de datos
            Call objNSearch.AddFIR(sUserFIR, lngUserID)
            If (objNSearch.ErrorCode <> 0) Then
                MsgBox(objNSearch.ErrorDescription + " [" + CStr(objNSearch.ErrorCode) + "]")
                err = 1
            End If
        Else
            err = 2
            MsgBox("Error: Huella ya registrada!!")

        End If


        Return err

    End Function

    'Eliminar usuario de la base de datos en memoria
    Public Function NSDK_DelUser(ByVal iUserID As Integer) As Byte
        Dim err As Byte = 0
        Call objNSearch.RemoveUser(iUserID)
        If (objNSearch.ErrorCode <> 0) Then err = 1

        Return err
    End Function
    'Eliminar todos los usuarios de la base de datos en memoria
    Public Function NSDK_DelAll() As Byte
        Dim err As Byte = 0
        Call objNSearch.ClearDB()
        If (objNSearch.ErrorCode <> 0) Then err = 1
        Return err
    End Function
    'Obtener numero de huellas en la base de datos
    Public Function NSDK_GetNumDB() As Integer
        Return objNSearch.GetDataCountFromDB
    End Function
    'Obtener estado del fingerprint reader
    Public Function NSDK_GetStatusHamster() As String
        Return objDevice.ErrorDescription + " [" + CStr(objDevice.ErrorCode) + "]"
    End Function
    'Identificar usuario por huella
    Public Function NDSK_IdentifyUser(ByVal sUserFIR As String, ByVal iSecurity As String) As String
        Dim UsedID As String = ""
        ' hay_fir_convertido is only set by a successful conversion and is cleared here, so only
        ' the next identify uses fir_convertido.
        If hay_fir_convertido = True Then
            sUserFIR = fir_convertido
            hay_fir_convertido = False
        End If


        ' An empty string means no input, no match or a failed search alike.
        If sUserFIR <> "" Then
            ' CInt throws InvalidCastException when iSecurity is not numeric.
            Call objNSearch.IdentifyUser(sUserFIR, CInt(iSecurity))
            If (objNSearch.ErrorCode <> 0) Then
                'identificacion fallida
                ' In case of identification failed.
            Else
                UsedID = CStr(objNSearch.UserID)
            End If
        End If
        'regresar fid
        Return UsedID
    End Function
    'Convertir huella de maxbiokit a formato NSL
    Public Function NDSK_BioMaxFP2NSearchFP(ByVal sUserFP As String, ByVal sUserFIR As String) As Byte
        Dim err As Byte = 0, sizeFp As Integer, _FPTemplateType As Long, arrBytAux() As Byte, _FPData As Object, cntUserFPArrayCount As Long, bolRetVal As Boolean, _ImportationType As Long, idxASCIIString As Integer
        sizeFp = Len(sUserFP)
        ' Case 1
        If (sizeFp = 800) Then
            _FPTemplateType = 5
        ElseIf (sizeFp = 808) Then
            _FPTemplateType = 7
        Else
            err = 1
        End If

        If err = 0 Then
            ' The upper bound is half the length minus one, e.g. 800 characters give 400 bytes.
            ReDim arrBytAux(Len(sUserFP) / 2 - 1)
            ' Loads the extraction inside an array of bytes.
            For idxASCIIString = 0 To Len(sUserFP) / 2 - 1
                ' Each two hex characters become one byte, e.g. "3F" gives 63.
                arrBytAux(idxASCIIString) = Val("&H" & Mid(sUserFP, idxASCIIString * 2 + 1, 2))
            Next
            _FPData = arrBytAux
            cntUserFPArrayCount = arrBytAux.GetUpperBound(0) + 1

            bolRetVal = True
            _ImportationType = 0
            objFPData.Import(bolRetVal, _ImportationType, 2, _FPTemplateType, cntUserFPArrayCount, _FPData, System.Reflection.Missing.Value)
            If (objFPData.ErrorCode <> 0) Then
                MsgBox("Import Function Failed ! - " + objFPData.ErrorDescription + " [" + CStr(objFPData.ErrorCode) + "]")
                err = 2
            Else
                ' sUserFIR is ByVal, so the caller never sees this value; the result is kept only
                ' in fir_convertido.
                sUserFIR = objFPData.TextEncodeFIR
                fir_convertido = sUserFIR
                hay_fir_convertido = True
            End If
        End If
        Return err
    End Function
    'Escanear huella para extraction
    Public Function NSDK_GetUserFIR() As String

        Dim sUserFIR As String = ""

        objDevice.Open(255) ' Open the fingerprint scanner.'


        objExtraction.Enroll(DBNull.Value, System.Reflection.Missing.Value) ' Extraction fingerprint image.'


        ' The scanner is closed before ErrorCode is read. The error sits on objExtraction, so
        ' Close does not overwrite it.
        objDevice.Close(255) ' Close the fingerprint scanner.'

        ' An error occurred while enrolling fingerprint.'
        If (objExtraction.ErrorCode <> 0) Then
            MsgBox(objExtraction.ErrorDescription + " [" + CStr(objExtraction.ErrorCode) + "]")
        Else
            sUserFIR = objExtraction.TextEncodeFIR

        End If
        ' On failure the message is shown and an empty string is returned.
        Return sUserFIR
    End Function
    Public Function NDSK_GetHuella() As String
        Dim sUserFIR As String = ""

        objDevice.Open(255) ' Open the fingerprint scanner.'

        objExtraction.Capture(1)


        objDevice.Close(255) ' Close the fingerprint scanner.'

        ' An error occurred while enrolling fingerprint.'
        If (objExtraction.ErrorCode <> 0) Then
            MsgBox(objExtraction.ErrorDescription + " [" + CStr(objExtraction.ErrorCode) + "]")
        Else

            sUserFIR = objExtraction.TextEncodeFIR
        End If
        Return sUserFIR
    End Function
    'Obtener huella en formato verifinger
    Public Function NDSK_GetHuellaHV(ByRef vMinutiae1 As Object, ByRef vMinutiae2 As Object) As Byte
        Dim err As Byte = 0
        Dim stFingerChange As String
        Dim sFingerPos As String
        objDevice.Open(255)
        objExtraction.Enroll(DBNull.Value, System.Reflection.Missing.Value)
        objDevice.Close(255)
        If objExtraction.ErrorCode = 0 Then
            stFingerChange = objExtraction.TextEncodeFIR
            objFPData.Export(stFingerChange, 7)

            'Assign to minutiaes
            If objFPData.TotalFingerCount > 0 Then
                ' Only the first finger position is used.
                sFingerPos = objFPData(0)
                vMinutiae1 = objFPData.FPData(sFingerPos, 0)
                vMinutiae2 = objFPData.FPData(sFingerPos, 1)
            End If
        Else
            err = 1
        End If
        Return err
    End Function
End Module
