Imports System.IO
Imports System.ValueType
Imports Microsoft.Win32
Imports System.Management
Imports System.Runtime.InteropServices
Module RALBEVOAuth

    ' Needed for authorization
    Private LengthText As Integer
    Private LocEqualSign As Integer
    Public Declare Function SearchTreeForFile Lib "ImageHlp.dll" (ByVal lpRoot As String, ByVal lpInPath As String, ByVal lpOutPath As String) As Long

    Public Sub RALBEVOAuthorizationCheck()
        Dim Record1 As New Record
        Dim Res As New Object
        Dim Check As Integer, Total As Integer
        Dim teststring As String
        Dim LicenseFileInfo As FileInfo
        Dim LengthLicFile As Long
        AuthorizationFlag = False

        'Check if the Directory Path to VIP Application Data exists, if not, the directory
        'will be created in .Main
        If Directory.Exists(VIPAppDir) = False Then
            AuthorizationFileFound = False
            Exit Sub
        End If

        'Check if a license file exists
        FullLicenseFileName = VIPAppDir & "\" & LicenseFileName
        If File.Exists(FullLicenseFileName) Then
            AuthorizationFileFound = True
        Else
            AuthorizationFileFound = False
            AuthorizationIssue = ("NoLicenseFile")
            Exit Sub
        End If

        'Check if license file has the minimum lengtht (should be in excess of 6000. If not, a fake license file was built
        LicenseFileInfo = New FileInfo(FullLicenseFileName)
        LengthLicFile = LicenseFileInfo.Length
        If LengthLicFile < 6000 Then
            AuthorizationIssue = "Invalid"
            Exit Sub
        End If

        FileOpen(1, FullLicenseFileName, OpenMode.Random, , , Len(Record1))
        AuthorizationFlag = True
        Total = 0
        Dim Specifier As Integer = 0
        For I = 0 To 15
            Record1 = ReadRecord()
            ProductText(I) = Record1.Name
            Check = 19 + 2 * I
            If I = 4 Or I = 5 Or I > 6 Then Check = Record1.N
            If Not (Record1.ID = 21 + I) Or Not (Record1.N = Check) Or Not (Math.Round(Record1.D1) = Math.Round(2018.3456 + 10 * I)) Then
                AuthorizationFlag = False
                AuthorizationIssue = "Invalid"
                FileClose(1)
                Exit Sub
            End If
            Total = Total + Record1.ID
            ' Now Starts the Magic
            Select Case Record1.N
                Case 0 To 5
                    Specifier = 3
                Case 6 To 30
                    Specifier = 7
                Case 31 To 75
                    Specifier = 11
                Case 76 To 125
                    Specifier = 17
                Case 126 To 2000
                    Specifier = 0
            End Select
            Total = Total + Record1.N + Specifier
            LengthText = Len(Trim(Record1.Name))
            Total = Total + LengthText

        Next


        ' All records of the authorization file look OK. Do they add up to the same value in record no 17?
        Record1 = ReadRecord(17)
        If Not (Record1.N = Total) Then
            AuthorizationFlag = False
            AuthorizationIssue = "Invalid"
        End If


        'Check Expiration date
        If Today.Year > Val(ProductText(4)) Then
            AuthorizationFlag = False
            AuthorizationIssue = "Expired"
        End If
        If Today.Year = Val(ProductText(4)) And Today.Month > Val(ProductText(5)) Then
            AuthorizationFlag = False
            AuthorizationIssue = "Expired"
        End If
        FileClose(1)
        If AuthorizationFlag = True And Trim(ProductText(3)) = "Single PC License" Then CheckEnvioVariables()

    End Sub

    Public Function ReadRecord() As Record
        Dim Rec As ValueType = New Record()
        FileGet(1, Rec)
        ReadRecord = CType(Rec, Record)
    End Function

    Public Function ReadRecord(ByVal recordNo As Integer) As Record
        Dim Rec As ValueType = New Record()
        FileGet(1, Rec, recordNo)
        ReadRecord = CType(Rec, Record)
    End Function


    Public Function LocateFile(ByVal strFilename As String, ByVal strRootPath As String) As String
        Dim strOutPath As String
        Dim lngRet As Long
        'Search for the file; returns the full path
        strOutPath = Space(260)
        LocateFile = ""
        lngRet = SearchTreeForFile(strRootPath, strFilename, strOutPath)
        If lngRet Then
            'Strip out the trailing null.
            If InStr(strOutPath, vbNullChar) > 0 Then LocateFile = Left(strOutPath, InStr(strOutPath, vbNullChar) - 1)
        End If
        Exit Function
    End Function
    Public Sub CheckEnvioVariables()
        If Not AuthorizationFlag Then Exit Sub
        Dim cpuId As String = GetCPUId()
        If Trim(ProductText(13)) <> cpuId Then
            AuthorizationFlag = False
            AuthorizationIssue = "CPUID"
            Exit Sub
        Else
            If Trim(ProductText(14)) <> GetHDSerial() Then
                AuthorizationFlag = False
                AuthorizationIssue = "HDSerial"
                Exit Sub
            Else
            End If


        End If
        Exit Sub
    End Sub

    Function GetHDSerial() As String
        Dim diskName As ManagementObject = New ManagementObject("Win32_LogicalDisk.DeviceID=""C:""")
        Dim disk As PropertyData = diskName.Properties("VolumeSerialNumber")

        Return disk.Value.ToString()
    End Function


    ''' <summary>
    ''' Returns the Cpu Processor Id.
    ''' </summary>
    ''' <returns>Id of Cpu</returns>
    ''' <remarks>
    ''' <para>*Warning* on some systems, this kicks up a Security Exception.</para>
    ''' <code>
    ''' Requires Reflection Permission
    ''' </code>
    ''' </remarks>
    Function GetCPUId() As String
        Dim cpuInfo As String = String.Empty
        Dim temp As String = String.Empty
        Dim mc As New Management.ManagementClass("Win32_Processor")
        Dim moc As Management.ManagementObjectCollection = mc.GetInstances()
        For Each mo As Management.ManagementObject In moc
            If cpuInfo = String.Empty Then
                cpuInfo = mo.Properties("ProcessorId").Value.ToString()
            End If
        Next

        Return cpuInfo
    End Function

    ''' <summary>
    ''' Returns the Mac Address.
    ''' </summary>
    ''' <returns>Mac Addess.</returns>
    ''' <remarks></remarks>
    Function GetMAC() As String
        Dim searcher As ManagementObjectSearcher = New ManagementObjectSearcher("Select * From Win32_NetworkAdapter")
        Dim moc As ManagementObjectCollection
        Dim MACAddress As String = String.Empty
        moc = searcher.Get()
        Dim mo As ManagementObject

        For Each mo In moc
            If MACAddress = String.Empty Then
                MACAddress = CStr(mo("MACAddress"))
            End If
            mo.Dispose()
        Next

        MACAddress = MACAddress.Replace(":", "")
        Return MACAddress
    End Function

End Module
