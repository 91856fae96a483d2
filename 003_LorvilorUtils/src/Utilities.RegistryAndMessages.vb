Partial Public Class Utilities
    Implements IDisposable

#Region "Private variables"

#End Region

#Region "Public methods"

    '=========================================================================================================================
    '   SUPPORT METHODS
    '=========================================================================================================================

    ''' <summary>
    ''' Delete registry key
    ''' </summary>
    ''' <param name="RegString">Registry key</param>
    ''' <remarks></remarks>
    Public Sub RegistryDelete(ByVal RegString As Object)
        WshShell.RegDelete(RegString)
    End Sub
    ''' <summary>
    ''' Sets Lorvilor registry key value. 
    ''' * Use ChgModRegVal in VBA.
    ''' </summary>
    ''' <param name="RegLocat">Registry location or branch.</param>
    ''' <param name="RegString">Registry key</param>
    ''' <param name="istatus">Registry value, -1 deletes registry key</param>
    ''' <returns>Previous setting</returns>
    ''' <remarks>
    ''' Lorvilor can have two versions on the PC.
    ''' </remarks>
    Public Function SetModellerReg(ByVal RegLocat As Object, ByVal RegString As Object, ByVal istatus As Object) As String
        Dim RegVal, result As String

        ' Including major and minor gives each installed version its own branch, e.g. 14 and 7
        ' give "...\Lorvilor Modeller 14.7\RegLocat\RegString".
        RegVal = "HKCU\Software\FEA Ltd\Lorvilor Modeller " & major & "." & minor & "\" & RegLocat & "\" & RegString
        ' Read before writing or deleting, so the previous setting can be returned to the caller.
        result = RegistryRead(RegVal, -1)

        ' -1 deletes the entry; any other value is written as a DWORD.
        If istatus = -1 Then
            RegistryDelete(RegVal)
        Else
            RegistryWrite(RegVal, istatus, "REG_DWORD")
        End If

        Return result
    End Function
    ''' <summary>
    ''' Copy text to the system clipboard replacing anything already in the clipboard.
    ''' </summary>
    ''' <param name="text">The text to be sent to the clipboard.</param>
    ''' <remarks>Use SendToClipboard in the macro language.</remarks>
    Public Sub SetClipboard(ByVal text As String)
        ' Clearing first means no other clipboard formats remain alongside the new text.
        My.Computer.Clipboard.Clear()
        My.Computer.Clipboard.SetText(text)
    End Sub
    ''' <summary>
    ''' Writes a text string to the output window. 
    ''' * Use TxtMsg in VBA.
    ''' </summary>
    ''' <param name="Text"></param>
    ''' <remarks>See also <see cref="WrtStatus"/></remarks>
    Public Sub TxtMsg(ByVal text As String)
        Me.textWindow.writeLine(text)
    End Sub
    ''' <summary>
    ''' Returns the current Lorvilor database filename (without path and extension)
    ''' * Use GetJobName in VBA.
    ''' * Use getDBFilenameNoExtension in vb6utils.
    ''' </summary>
    Public Function getJobName() As String
        Dim Job As String
        Dim Slen As Long
        Dim BSloc As Long

        Job = Trim(m_modeller.db().getDBFilenameNoExtension())
        Slen = Len(Job)
        ' InStrRev returns 0 when there is no backslash, so Mid then starts at 1 and keeps the
        ' whole name. E.g. "C:\jobs\bridge" gives 8 and "bridge".
        BSloc = InStrRev(Job, "\")
        getJobName = Trim(Mid(Job, BSloc + 1, Slen))
    End Function

#End Region

End Class
