Imports LicenceManagerNET
Imports LicenceManagerNET.LorvilorLicenceManager
Imports System.IO
Imports System.Text

Friend Class LorvilorLicensing
    Inherits CProtezione
    Public Sub New(ByVal feaKeyPath As String)

        If String.IsNullOrEmpty(feaKeyPath) Then

            ' The call result is negated, so a False return counts as success, and the key file
            ' must also exist on disk. The path and version fields passed here are the ones that
            ' later members read.
            m_keyFileFound = Not LicenceManagerNET.LorvilorLicenceManager.GetLicenceLocations(Me.m_keyFilePath, m_lservrcPath, Me.m_licenceFromMajor, Me.m_licenceFromMinor) AndAlso File.Exists(Me.m_keyFilePath)

        Else

            'a path has been passed in
            If File.Exists(feaKeyPath) Then
                Me.m_keyFilePath = feaKeyPath
                m_keyFileFound = True
            Else
                m_keyFileFound = False
                Me.m_validLorvilorLicenceFound = False
                ' Leaving early keeps both read-only flags False and skips InitLicenceManager
                ' entirely.
                Return
            End If

        End If

        ' We request the key file and use values provided

        m_validLorvilorLicenceFound = m_keyFileFound AndAlso Not InitLicenceManager(Me.m_keyFilePath, "", Me.m_lservrcPath, "", productsNET.FEA)


    End Sub
    ''' <summary>
    ''' If true then the licence key file has been found
    ''' </summary>
    Public ReadOnly Property lorvilorKeyFileFound() As Boolean
        Get
            Return m_keyFileFound
        End Get

    End Property
    ''' <summary>
    ''' If true then key file is present, and licencing is within a 'subset' of that licence 
    ''' </summary>
    ''' 
    Public ReadOnly Property validLorvilorLicenceFound() As Boolean
        Get
            Return m_validLorvilorLicenceFound
        End Get
    End Property

    ' is the pacth one, the patch file is a small lservrc file just to override that from older versions
    Protected m_lservrcPath As String = Nothing
    Private ReadOnly m_keyFileFound As Boolean

    Private ReadOnly m_validLorvilorLicenceFound As Boolean
    Private m_licenceAcquired As Boolean = False
    Private m_licenceInitialised As Boolean = False
    Private m_licenceFromMajor As UInteger = 0
    Private m_licenceFromMinor As UInteger = 0

    Public m_keyFilePath As String = Nothing
    ''' <summary>
    '''The version numbers used when looking up the licencing.
    ''' Should be of the form, for V21 is is 21.0 , for V20.1 this is 20.1
    ''' It is used so that a given version of Lorvilor can only be licenced by V_X (ie V21 or V22) or a version number N
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overrides ReadOnly Property licenceFromVersion() As String
        Get
            ' A major of 0 means no version was found, and an empty string is returned. For
            ' example, major 21 with minor 0 gives "21.0".
            If Not m_licenceFromMajor = 0 Then

                Return String.Format("{0}.{1}", Me.m_licenceFromMajor, m_licenceFromMinor)
            Else
                Return ""
            End If

        End Get
    End Property
    Public Overrides ReadOnly Property PcAbilitato() As Boolean
        Get
            If Me.lorvilorKeyFileFound Then
                ' A licence is requested on every read and never cached. As with the other calls,
                ' a False return means the licence was obtained.
                Return Not LicenceManagerNET.LorvilorLicenceManager.GetLicence()
            Else
                Return False
            End If
        End Get

    End Property

    Public Overrides ReadOnly Property ExpireDate() As Date
        Get
            Dim RetValRef As Date
            Dim tRes As Boolean
            ' A False return means success. On failure Nothing is returned, which is
            ' Date.MinValue, not the 1900 value used by the HASP class.
            tRes = LicenceManagerNET.LorvilorLicenceManager.GetExpireDate(RetValRef)
            If tRes = False Then
                Return RetValRef
            Else
                Return Nothing
            End If
        End Get
    End Property
    ''' <summary>
    ''' Use the initialised licencing to return a yes no are we licenced to use the main analysis - Not we are 
    ''' using lazy licencing, if missed initialised it.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overrides Function HASP_CHECK() As Boolean
        ' Every call repeats the licence request through PcAbilitato.
        Return Me.PcAbilitato
    End Function
    Public Overrides ReadOnly Property MsgPcNonAbilitato() As String
        Get
            Return My.Resources.CProtezione_NoLorvilorLicence
        End Get

    End Property

End Class


''' <summary>
''' Licence check through a Sentinel HASP key. Hasp is only assigned inside PcAbilitato, so
''' ExpireDate and the HaspInfo members need a prior PcAbilitato read, or Hasp is Nothing.
''' </summary>
Class TeldezoNewLicensing
    Inherits CProtezione

    Private Hasp As Aladdin.HASP.Hasp
    Private vendorCode As String = "YOUR_VENDOR_CODE" 'replace this with a string provided by the vendor.

    ''' <summary>
    ''' Provide Teldezo licence (new system) check that is always done to check we can use analysis
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overrides Function HASP_CHECK() As Boolean
        Return Me.PcAbilitato
    End Function

    Private _MsgNoLicence As String = _
    "
    ''' <summary>
    ''' Provide Teldezo licence (new system) error message when we do not have a licence
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>"

    Public Overrides ReadOnly Property PcAbilitato As Boolean
        Get
            Dim productref As Aladdin.HASP.HaspFeature = Aladdin.HASP.HaspFeature.FromFeature(1) 'imagine we get this back soemwhere and stick this in as the product code

            'Re-use an hasp object that we have as there is a bug in the API where many checks in a short time aborts it (Sentinal tech support says to use one hasp object)
            Hasp = New Aladdin.HASP.Hasp(productref)

            'this line does the check with your vendor code and feature
            Dim res As Aladdin.HASP.HaspStatus = Hasp.Login(vendorCode)

            ' Only StatusOk counts as licensed. Any other status returns False.
            Select Case res

                Case Aladdin.HASP.HaspStatus.StatusOk
                    Return True
                Case Else

                    ' The failure status name is kept for MsgPcNonAbilitato. A later successful
                    ' login does not clear it.
                    _MsgNoLicence = res.ToString()

                    Return False
            End Select
        End Get
    End Property

    Public Overrides ReadOnly Property MsgPcNonAbilitato() As String
        Get
            ' The message is the resource text, a line feed, and the last failure status in
            ' brackets.
            Return My.Resources.CProtezione_NoTeldezoLicence & ControlChars.Lf & "(" & _MsgNoLicence & ")"
        End Get
    End Property

    ''' <summary>
    ''' get expiry date from the licence.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overrides ReadOnly Property ExpireDate() As Date
        Get

            Dim info As String = Nothing

            Dim get_session_info_str As String = "<?xml version=""1.0"" encoding=""UTF-8"" ?>" & _
                            "<haspformat root=""hasp_info"">" & _
                             "    <feature>" & _
                              "        <attribute name=""id"" />" & _
                               "        <element name=""license"" />" & _
                                "        <hasp>" & _
                                 "          <attribute name=""id"" />" & _
                                  "          <attribute name=""type"" />" & _
                                   "        </hasp>" & _
                                    "    </feature>" & _
                                    "</haspformat>"

            ' This queries the session opened by the last login. The format asks only for the
            ' feature id, its license element, and the key id and type.
            Dim res As Aladdin.HASP.HaspStatus = Hasp.GetSessionInfo(get_session_info_str, info)

            Select Case res
                Case Aladdin.HASP.HaspStatus.StatusOk
                    Dim xml_doc As New System.Xml.XmlDocument()
                    xml_doc.LoadXml(info)

                    Dim nd As System.Xml.XmlNode = xml_doc.SelectSingleNode("//feature/license/exp_date")

                    If Not (nd Is Nothing) Then

                        Dim unixTime As Long
                        ' The TryParse result is ignored, so unparsable text leaves 0 and gives 1
                        ' January 1970. DateTime takes the UTC value with an unspecified Kind.
                        Long.TryParse(nd.InnerText, unixTime)

                        Return DateTimeOffset.FromUnixTimeSeconds(unixTime).DateTime

                    Else
                        'return something stupid
                        Return New Date(1900, 1, 1, 0, 0, 0, 0)

                    End If

                ' Both failure paths return 1 January 1900, so callers can tell a missing date
                ' from a real one by comparing against that value.
                Case Else

                    'return something stupid
                    Return New Date(1900, 1, 1, 0, 0, 0, 0)

            End Select

        End Get

    End Property

    Public Overrides ReadOnly Property HaspInfoType() As String
        Get
            Dim info As String = Nothing

            Dim res As Aladdin.HASP.HaspStatus = Hasp.GetSessionInfo(Aladdin.HASP.Hasp.KeyInfo, info)

            Select Case res
                Case Aladdin.HASP.HaspStatus.StatusOk
                    Dim xml_doc As New System.Xml.XmlDocument()
                    xml_doc.LoadXml(info)

                    Dim haspsl As System.Xml.XmlNode = xml_doc.SelectSingleNode("//keycaps/haspsl")
                    Dim sentinelhl As System.Xml.XmlNode = xml_doc.SelectSingleNode("//keycaps/sentinelhl")

                    ' haspsl is tested first, so a key info block listing both returns "HASP SL".
                    If Not (haspsl Is Nothing) Then
                        Return "HASP SL"
                    ElseIf Not (sentinelhl Is Nothing) Then
                        Return "Sentinel HL"
                    Else
                        Return "not found"
                    End If
                Case Else
                    Return "not found"
            End Select

        End Get
    End Property

    Public Overrides ReadOnly Property HaspInfoId() As String
        Get
            Dim info As String = Nothing

            Dim res As Aladdin.HASP.HaspStatus = Hasp.GetSessionInfo(Aladdin.HASP.Hasp.KeyInfo, info)

            Select Case res
                Case Aladdin.HASP.HaspStatus.StatusOk
                    Dim xml_doc As New System.Xml.XmlDocument()
                    xml_doc.LoadXml(info)

                    ' The search is document-wide and takes the first haspid element found.
                    Dim nd As System.Xml.XmlNode = xml_doc.SelectSingleNode("//haspid")

                    If Not (nd Is Nothing) Then
                        Return nd.InnerText
                    Else
                        Return "not found"
                    End If
                Case Else
                    Return "not found"
            End Select
        End Get
    End Property

    Public Overrides ReadOnly Property HaspInfoIp() As String
        Get
            Dim info As String = Nothing

            Dim res As Aladdin.HASP.HaspStatus = Hasp.GetSessionInfo(Aladdin.HASP.Hasp.KeyInfo, info)

            Select Case res
                Case Aladdin.HASP.HaspStatus.StatusOk
                    Dim xml_doc As New System.Xml.XmlDocument()
                    xml_doc.LoadXml(info)

                    Dim protocol As System.Xml.XmlNode = xml_doc.SelectSingleNode("//protocol")
                    Dim address As System.Xml.XmlNode = xml_doc.SelectSingleNode("//address")
                    Dim keytype As System.Xml.XmlNode = xml_doc.SelectSingleNode("//type")

                    ' A protocol with an address is preferred, then the key type with an address.
                    ' An address alone gives "not found".
                    If (Not (protocol Is Nothing)) And (Not (address Is Nothing)) Then
                        Return protocol.InnerText & " " & address.InnerText
                    ElseIf (Not (keytype Is Nothing)) And (Not (address Is Nothing)) Then
                        Return keytype.InnerText & " " & address.InnerText
                    Else
                        Return "not found"
                    End If
                Case Else
                    Return "not found"
            End Select
        End Get
    End Property

End Class
