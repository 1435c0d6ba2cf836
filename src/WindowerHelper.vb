''' <summary>
''' The helper library's procedures that frmMain calls; a handle of 0 names no helper.
''' </summary>
Module WindowerHelper
    ''' <summary>
    ''' Returns the handle that CKHSendString takes; DeleteKeyboardHelper gives it back, and the
    ''' closing test needs frmMain to do that on close so helpers are not used up.
    ''' </summary>
    Declare Function CreateKeyboardHelper Lib "WindowerHelper.dll" (ByVal name As String) As Integer
    ''' <summary>
    ''' Returns the handle that each CTH procedure takes as its first argument; pair it with
    ''' DeleteTextHelper.
    ''' </summary>
    Declare Function CreateTextHelper Lib "WindowerHelper.dll" (ByVal name As String) As Integer
    Declare Sub DeleteKeyboardHelper Lib "WindowerHelper.dll" (ByVal handle As Integer)
    Declare Sub DeleteTextHelper Lib "WindowerHelper.dll" (ByVal handle As Integer)
    Declare Sub CKHSendString Lib "WindowerHelper.dll" (ByVal handle As Integer, ByVal text As String)
    ''' <summary>
    ''' Text objects are addressed by this name within one text helper; later CTH calls for the
    ''' object pass the same name.
    ''' </summary>
    Declare Sub CTHCreateTextObject Lib "WindowerHelper.dll" (ByVal handle As Integer, ByVal name As String)
    Declare Sub CTHDeleteTextObject Lib "WindowerHelper.dll" (ByVal handle As Integer, ByVal name As String)
    Declare Sub CTHSetText Lib "WindowerHelper.dll" (ByVal handle As Integer, ByVal name As String, ByVal text As String)
    ''' <summary>
    ''' Each channel is a Byte, so 0 to 255.
    ''' </summary>
    Declare Sub CTHSetColor Lib "WindowerHelper.dll" (ByVal handle As Integer, ByVal name As String, ByVal alpha As Byte, ByVal red As Byte, ByVal green As Byte, ByVal blue As Byte)
    Declare Sub CTHSetLocation Lib "WindowerHelper.dll" (ByVal handle As Integer, ByVal name As String, ByVal x As Integer, ByVal y As Integer)
    Declare Sub CTHSetVisibility Lib "WindowerHelper.dll" (ByVal handle As Integer, ByVal name As String, ByVal visible As Boolean)
    Declare Sub CTHFlushCommands Lib "WindowerHelper.dll" (ByVal handle As Integer)
End Module
