Namespace DPIScaling
Public Module Globals

    Friend Declare Auto Function SystemParametersInfo _
         Lib "user32" (ByVal uAction As UInteger, _
                                  ByVal lpvParam As Integer, _
                                  ByRef uParam As Integer, _
                                  ByVal fuWinIni As Integer) _
                                  As Integer

    Private ReadOnly SPI_SETLOGICALDPIOVERRIDE As UInteger = 159
    Private ReadOnly SPI_GETLOGICALDPIOVERRIDE As UInteger = 158

    ''' <summary>
    ''' The position in this list, not the value, is what SetDpiScaling turns into a relative step.
    ''' Keep the order ascending: a new entry shifts every later index.
    ''' </summary>
    Friend DpiVals As UInteger() = {100, 125, 150, 175, 200, 225, 250, 300, 350, 400, 450, 500}

    Public Function GetRecommendedDPIScaling() As Integer
        ' First Value is set to 0. Subsequent indices correspond to DPI setting * -1
        Dim DPISelector As Integer = 0
        Dim Result As Long
        ' Returns -1 when the call reports failure, and SetDpiScaling then leaves the setting
        ' unchanged.
        Result = SystemParametersInfo(SPI_GETLOGICALDPIOVERRIDE, 0, DPISelector, 1)
        If Result Then
            Return DpiVals(DPISelector * -1)
        End If
        Return -1
    End Function

    ' Sets the DPI for the System ONLY.  Any Applications that are already started will not see the change.  It must be notified first.
    Public Sub SetDpiScaling(ByVal percentScaleToSet As Integer)
        ' Get Current DPI
        Dim CurrentScale As Integer = GetRecommendedDPIScaling()
        If CurrentScale <= 0 Then
            Exit Sub
        End If

        Dim counter As Integer = 0
        Dim CurrentItemIndex As Integer = 0
        Dim ChangeSelection As Integer = 0
        ' A percentage not found in DpiVals leaves its index at 0, so it is treated as 100.
        For Each v As Integer In DpiVals
            If (CurrentScale = v) Then
                CurrentItemIndex = counter
            End If
            If (percentScaleToSet = v) Then
                ChangeSelection = counter
            End If
            counter += 1
        Next

        ' Change the System Value
        Dim FlatIndex As Integer = ChangeSelection - CurrentItemIndex

        ' Second Parameter interpretation:  The Index from the Current DPI Index vs Index to Change for the DPIVal Array:
        ' Example if the current DPI is 100, and you want to change it to 125, the Current DPI Index = 0 and the Index to Change = 1.
        ' Thus the Second Parameter FlatIndex = (Index to Change - Current DPI Index) = 1 - 0 = 1
        ' If the current DPI was 100 and we wanted to reduce it to 50, Then the FlatIndex = (OtherIndex - CurrentIndex) = -1
        SystemParametersInfo(SPI_SETLOGICALDPIOVERRIDE, FlatIndex, 0, 1)
    End Sub

    <STAThread>
    Sub Main()
        ' ShowDialog blocks until the form closes, so the program ends once the window is closed.
        Dim form = New Form1()
        form.ShowDialog()
    End Sub
End Module
End Namespace
