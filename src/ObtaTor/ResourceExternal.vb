' Reads localized strings and images from the assembly's embedded resources, using the UI culture
' for strings and the current culture for images.
Option Compare Text

Imports System.Globalization
Imports System.Resources

Namespace ObtaTor
Public Class ResourceExternal
    ''' <summary>
    ''' The base name is this class's namespace plus .res, looked up in the assembly that holds the
    ''' class.
    ''' </summary>
    Private Shared m_oRm As New ResourceManager(GetType(ResourceExternal).Namespace + ".res", GetType(ResourceExternal).Assembly)

    Friend Shared Function LoadResString(name As String) As String
        Return LoadResString(name, "")
    End Function

    Friend Shared Function LoadResString(name As String, defaultText As String) As String
        If name = "" Then
            Return defaultText
        Else
            Dim s As String
            Dim cul As CultureInfo = Threading.Thread.CurrentThread.CurrentUICulture
            s = m_oRm.GetString(name, cul)

            ' A missing resource comes back as Nothing, which equals "" in VB, so both missing and
            ' empty entries return defaultText.
            If s = "" Then
                s = defaultText
            End If

            Return s
        End If

    End Function

    Friend Shared Function LoadResImage(name As CESEnum_ResImage) As Image
        Return TryCast(m_oRm.GetObject(name.ToString, CultureInfo.CurrentCulture), Image)
    End Function

    Friend Enum CESEnum_ResImage
        CHECKEDLOCK
        UNCHECKEDLOCK
    End Enum

    Friend Shared Function IsEn() As Boolean
        ' Returns True unless R1000 begins with zh; a missing R1000 counts as English.
        Return Not LoadResString("R1000").ToLower.StartsWith("zh")
    End Function
End Class
End Namespace
