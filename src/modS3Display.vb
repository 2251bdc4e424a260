' Turns the display among four orientations through four functions exported by vtdisply.dll.
' RotateInit calls the driver's initializer and stops calling it after the first success. Rotate
' reads the current orientation into OrientationState, picks the next orientation from the
' requested direction, and sets it. Result and OrientationState are module-wide and are
' overwritten on every call. Rotate does not consult g_InitStatus.
Option Strict Off
Option Explicit On 
Module modS3Display

    ''''''''''''''''''
    ' S3Dsp.h - Driver interface header file for S3 MV
    '
    'Dependencies: Windows.h, Excpt.h
    '
    ''''''''''''''''''
    Private Const S3DSP_ORIENT_NORMAL As Integer = 0
    ''' <summary>
    ''' The driver orientation codes are not angles.
    ''' </summary>
    Private Const S3DSP_ORIENT_ROTATE180 As Integer = 3
    Private Const S3DSP_ORIENT_ROTATE90 As Integer = 16
    Private Const S3DSP_ORIENT_ROTATE270 As Integer = 19


    ''' <summary>
    ''' Values accepted by Rotate's Dir argument.
    ''' </summary>
    Public Const ROTATE_CLOCK As Integer = &H1
    Public Const ROTATE_CCLOCK As Integer = &H2
    Public Const ROTATE_MIRROR As Integer = &H3

    ''' <summary>
    ''' Holds the outcome of the most recent driver call. After a set call it is stored but not
    ''' checked.
    ''' </summary>
    Private Result As Boolean


    Public Declare Function S3Dsp_Initialize Lib "vtdisply.dll" () As Boolean
    Public Declare Function S3Dsp_Finalize Lib "vtdisply.dll" () As Boolean
    Public Declare Function S3Dsp_GetOrientationState Lib "vtdisply.dll" (ByRef lpdwOrientation As Integer) As Boolean
    Public Declare Function S3Dsp_SetOrientationState Lib "vtdisply.dll" (ByVal dwOrientation As Integer) As Boolean

    ''' <summary>
    ''' RotateInit keeps retrying on each call until the driver reports success.
    ''' </summary>
    Private g_InitStatus As Boolean = False
    Private g_FinalizeStatus As Boolean = False

    ''' <summary>
    ''' Filled through ByRef by the get call.
    ''' </summary>
    Private OrientationState As Integer = 0

    Public Sub RotateInit()
        If Not g_InitStatus Then g_InitStatus = S3Dsp_Initialize()
    End Sub

    Public Sub RotateFinalize()
        g_FinalizeStatus = S3Dsp_Finalize()
    End Sub

    Public Sub Rotate(ByVal Dir As Integer)
        ' If the state cannot be read, nothing is changed.
        Result = S3Dsp_GetOrientationState(OrientationState)
        If Not Result Then
            MsgBox("Can not Get Orientation State!!", MsgBoxStyle.Critical, Nothing)
            Exit Sub
        End If

        ' A Dir other than 1, 2 or 3, or a state outside the four known codes, falls through with
        ' no change.
        Select Case Dir
            ' Clockwise steps normal, 270, 180, 90, then back to normal. For example, state 0 is
            ' set to 19.
            Case ROTATE_CLOCK
                Select Case OrientationState
                    Case S3DSP_ORIENT_NORMAL
                        Result = S3Dsp_SetOrientationState(S3DSP_ORIENT_ROTATE270)
                    Case S3DSP_ORIENT_ROTATE270
                        Result = S3Dsp_SetOrientationState(S3DSP_ORIENT_ROTATE180)
                    Case S3DSP_ORIENT_ROTATE180
                        Result = S3Dsp_SetOrientationState(S3DSP_ORIENT_ROTATE90)
                    Case S3DSP_ORIENT_ROTATE90
                        Result = S3Dsp_SetOrientationState(S3DSP_ORIENT_NORMAL)
                End Select

            ' Counterclockwise runs the reverse cycle: 0 to 16 to 3 to 19 to 0.
            Case ROTATE_CCLOCK
                Select Case OrientationState
                    Case S3DSP_ORIENT_NORMAL
                        Result = S3Dsp_SetOrientationState(S3DSP_ORIENT_ROTATE90)
                    Case S3DSP_ORIENT_ROTATE90
                        Result = S3Dsp_SetOrientationState(S3DSP_ORIENT_ROTATE180)
                    Case S3DSP_ORIENT_ROTATE180
                        Result = S3Dsp_SetOrientationState(S3DSP_ORIENT_ROTATE270)
                    Case S3DSP_ORIENT_ROTATE270
                        Result = S3Dsp_SetOrientationState(S3DSP_ORIENT_NORMAL)
                End Select
            ' A half turn swaps the codes in pairs: 0 with 3, and 16 with 19.
            Case ROTATE_MIRROR
                Select Case OrientationState
                    Case S3DSP_ORIENT_NORMAL
                        Result = S3Dsp_SetOrientationState(S3DSP_ORIENT_ROTATE180)
                    Case S3DSP_ORIENT_ROTATE90
                        Result = S3Dsp_SetOrientationState(S3DSP_ORIENT_ROTATE270)
                    Case S3DSP_ORIENT_ROTATE180
                        Result = S3Dsp_SetOrientationState(S3DSP_ORIENT_NORMAL)
                    Case S3DSP_ORIENT_ROTATE270
                        Result = S3Dsp_SetOrientationState(S3DSP_ORIENT_ROTATE90)
                End Select
        End Select

    End Sub

End Module
