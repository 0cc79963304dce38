' Stand-in for the csExWB Internet Explorer wrapper control, which can't be had off Windows.
' It holds only the members that Zaltarex's forms use.
Namespace csExWB

    Public Class cEXWB
        Inherits UserControl

        Public Event TitleChange(ByVal sender As Object, ByVal e As TitleChangeEventArgs)
        Public Event NavigateComplete2(ByVal sender As Object, ByVal e As NavigateComplete2EventArgs)
        Public Event DocumentCompleteEX(ByVal sender As Object, ByVal e As DocumentCompleteExEventArgs)
        Public Event NewWindow3(ByVal sender As Object, ByVal e As NewWindow3EventArgs)
        Public Event WBDragEnter(ByVal sender As Object, ByVal e As WBDragEnterEventArgs)
        Public Event WindowClosing(ByVal sender As Object, ByVal e As WindowClosingEventArgs)
        Public Event WBDocHostShowUIShowMessage(ByVal sender As Object, ByVal e As DocHostShowUIShowMessageEventArgs)

        Public Property DocumentSource As String = ""
        Public Property DocumentTitle As String = ""
        Public Property LocationUrl As String = "about:blank"

        ' Settings of the Internet Explorer control that the designers set; the stand-in keeps them.
        Public Property Border3DEnabled As Boolean
        Public Property DownloadActiveX As Boolean
        Public Property DownloadFrames As Boolean
        Public Property DownloadImages As Boolean
        Public Property DownloadJava As Boolean
        Public Property DownloadScripts As Boolean
        Public Property DownloadSounds As Boolean
        Public Property DownloadVideo As Boolean
        Public Property FileDownloadDirectory As String
        Public Property ObjectForScripting As Object
        Public Property OffLine As Boolean
        Public Property RegisterAsBrowser As Boolean
        Public Property RegisterAsDropTarget As Boolean
        Public Property RegisterForInternalDragDrop As Boolean
        Public Property ScrollBarsEnabled As Boolean
        Public Property SendSourceOnDocumentCompleteWBEx As Boolean
        Public Property Silent As Boolean
        Public Property TextSize As IfacesEnumsStructsClasses.TextSizeWB
        Public Property UseInternalDownloadManager As Boolean
        Public Property WBDOCDOWNLOADCTLFLAG As Integer
        Public Property WBDOCHOSTUIDBLCLK As IfacesEnumsStructsClasses.DOCHOSTUIDBLCLK
        Public Property WBDOCHOSTUIFLAG As Integer

        Public Sub Navigate(ByVal url As String)
        End Sub

        Public Sub Print()
        End Sub

        Public Sub PrintPreview()
        End Sub
    End Class

    Public Class TitleChangeEventArgs
        Inherits EventArgs
    End Class

    Public Class NavigateComplete2EventArgs
        Inherits EventArgs
    End Class

    Public Class DocumentCompleteExEventArgs
        Inherits EventArgs
    End Class

    Public Class WBDragEnterEventArgs
        Inherits EventArgs
    End Class

    Public Class WindowClosingEventArgs
        Inherits EventArgs
    End Class

    Public Class NewWindow3EventArgs
        Inherits EventArgs
        Public Cancel As Boolean
        Public url As String
    End Class

    Public Class DocHostShowUIShowMessageEventArgs
        Inherits EventArgs
        Public type As Integer
        Public text As String
        Public result As Integer
        Public handled As Boolean
    End Class
End Namespace

Namespace IfacesEnumsStructsClasses
    Public Enum TextSizeWB
        Medium = 2
    End Enum

    Public Enum DOCHOSTUIDBLCLK
        [Default] = 0
    End Enum
End Namespace

Namespace AxSHDocVw
    Public Class DWebBrowserEvents2_TitleChangeEvent
        Public text As String
    End Class
End Namespace
