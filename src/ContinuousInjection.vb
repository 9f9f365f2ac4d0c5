' Runs one continuous-injection step by preparing files in a ContinuousInjection folder under the
' starting directory and launching external programs there. Execute drives the sequence:
' WriteDuration writes duration.dat, CopyActionFiles brings in input.dat and residuals.zip,
' UnzipFile runs a batch file, CheckUnzipSuccess confirms residuals.dat, and CreateMassFluxFiles
' starts Execute.exe. Shell is called without waiting, so fixed sleeps between steps give each
' launched process time to finish. Every path is built from oCurDir.
Imports System.Threading
Imports System.IO

Public Class ContinuousInjection


	Public oYear As Decimal = 0.0
	Public oSimulationNumber As Integer = 0
	Public oDefaultSleepTime As Integer = 20000
	Public oMaxSleepTime As Integer = 60000
	Public oSpecificDischarge As Decimal = 0
	Public oPorosity As Decimal = 0
	Public oLongSemiAxis As Decimal = 0
	Public oBackgroundRetardation As Decimal = 0
	Public oModelBackgroundRetardation As Decimal = 0
	''' <summary>
	''' Captured once when the object is created, so paths stay fixed even though UnzipFile and
	''' CreateMassFluxFiles change the current directory.
	''' </summary>
	Dim oCurDir As String = System.IO.Directory.GetCurrentDirectory()
	
	 ''' <summary>
	 ''' Only copies the values; a zero porosity, semi-axis or retardation first surfaces as a
	 ''' failure in WriteDuration.
	 ''' </summary>
	 Public Sub New(ByVal Year As Decimal, ByVal SimulationNumber As Integer, ByVal SpecificDischarge As Decimal, _
	 				ByVal Porosity As Decimal, ByVal LongSemiAxis As Decimal, ByVal BackgroundRetardation As Decimal, _
	 				ByVal ModelBackGroundRetardation As Decimal)

        oYear = Year
        oSimulationNumber = SimulationNumber
        oSpecificDischarge = SpecificDischarge
        oPorosity = Porosity
        oLongSemiAxis = LongSemiAxis
        oBackgroundRetardation = BackgroundRetardation
        oModelBackgroundRetardation = ModelBackGroundRetardation

	End Sub
	''' <summary>
	''' Stops early if the duration calculation fails or the user cancels the unzip prompt; any
	''' other exception is shown in a message box.
	''' </summary>
	Public Sub Execute()
		
		Dim oExecStopWatch As Stopwatch
		oExecStopWatch = New Stopwatch
		oExecStopWatch.Start()
		
		Try
			Thread.Sleep(1000)
			If WriteDuration() = False Then
				Exit Sub
			End If
			CopyActionFiles()
			Thread.Sleep(2000)
			UnzipFile()
			Thread.Sleep(5000)
			' May block on a dialog until residuals.dat exists or the user cancels.
			If CheckUnzipSuccess() <> False Then
				CreateMassFluxFiles()
				Thread.Sleep(20000)
			Else
				Exit Sub
			End If
			
			oExecStopWatch.Stop()
			
		Catch ex As Exception
			MsgBox(ex.ToString)
		End Try
	End Sub
	
	''' <summary>
	''' Returns True once residuals.dat exists; otherwise asks the user to unzip by hand, and OK
	''' re-checks by calling itself, so each further OK adds one recursion level until the file
	''' appears.
	''' </summary>
	Private Function CheckUnzipSuccess() As Boolean
		
		Dim oValidate As Boolean = False
		' The trailing backslash lets a file name be appended directly.
		Dim ActionPath As String = String.Format("{0}\{1}\", oCurDir, "ContinuousInjection")
		Dim ResidualPath As String = String.Format("{0}{1}", ActionPath, "residuals.dat")
		
		If System.IO.File.Exists(ResidualPath) = True Then
			oValidate = True
		Else
			Dim message As String = "Please unzip ..\ContinuousInjection\Residuals.zip manually then press Ok to continue." + Constants.vbCrLf + _
									String.Format("{0}{1}", "File Location: ", ResidualPath) & Constants.vbCrLf & Constants.vbCrLf & _
									"Please press Ok after unzipping" & Constants.vbCrLf & _
									"Otherwise select Cancel to return to Home Page"
			Dim caption As String = "Unzipping was Unsuccessful!"
			Dim buttons As MessageBoxButtons = MessageBoxButtons.OKCancel
			Dim result As System.Windows.Forms.DialogResult
			
			result = MessageBox.Show(message, caption, buttons, MessageBoxIcon.Error)
			If result = System.Windows.Forms.DialogResult.OK Then
				oValidate = CheckUnzipSuccess()
			ElseIf result = System.Windows.Forms.DialogResult.Cancel Then
				oValidate = False
			End If
		End If
		
		Return oValidate
		
	End Function
	
	Private Sub CreateMassFluxFiles()
		' The started program inherits this working directory, so it runs inside the
		' ContinuousInjection folder.
		ChDir(String.Format("{0}\{1}", oCurDir, "ContinuousInjection"))
        Dim oActionPath As String = String.Format("{0}\{1}\{2}.exe", oCurDir, "ContinuousInjection", "Execute")
		Shell(oActionPath, AppWinStyle.MinimizedFocus, False)
        ' The parent of ContinuousInjection is oCurDir, restoring the starting directory.
        ChDir(String.Format("{0}\{1}\{2}", oCurDir, "ContinuousInjection", "..")) '// back to starting dir.
	End Sub
	
	Private Function WriteDuration() As Boolean
		
		Dim oValidate As Boolean = True
		Dim oModelRetardationFactor As Decimal = 0
		' The factor is 1 only when the model retardation is exactly 1, otherwise 20.
		If oModelBackgroundRetardation = 1 Then
			oModelRetardationFactor = 1.0
		Else
			oModelRetardationFactor = 20.0
		End If
		Dim oDuration As Decimal = 0
		
		Try '// calculate duration and send to aquifer model.
			' Example: year 1, discharge 0.1, factor 1, porosity 0.3, semi-axis 10, retardation 1
			' gives 365 × 0.33 × 0.1 / 3 = 4.015. A zero denominator or Decimal overflow throws
			' and is caught.
			oDuration = oYear * 365 * 0.33 * oSpecificDischarge * oModelRetardationFactor / (oPorosity * oLongSemiAxis * oBackgroundRetardation)
		Catch ex As Exception
            MessageBox.Show("Please validate the entered input values.", "Validation!", MessageBoxButtons.OK, MessageBoxIcon.Error)
			oValidate = False
		End Try
		
		' Written even when the calculation failed, in which case the file holds 0; an existing
		' file is overwritten.
		Dim oFilePath As String = String.Format("{0}\{1}\{2}.dat", oCurDir, "ContinuousInjection", "duration")
		Dim oWriter As IO.StreamWriter
		oWriter = New IO.StreamWriter(oFilePath)
		oWriter.Write(oDuration)
		oWriter.Close()
		
		Return oValidate
	End Function
	
	''' <summary>
	''' Polls without pausing until duration.dat exists, so once it returns the result is True.
	''' </summary>
	Private Function CheckDuration() As Boolean
		Dim oValidate As Boolean = False
		Dim oDurationPath As String = String.Format("{0}\{1}\{2}.dat", oCurDir, "ContinuousInjection", "duration")
		
		While System.IO.File.Exists(oDurationPath) = False
			If System.IO.File.Exists(oDurationPath) = True Then
				oValidate = True
				Exit While
			End If
		End While
		
		If System.IO.File.Exists(oDurationPath) = True Then
			oValidate = True
		End If
		
		Return oValidate
	End Function
	
	Private Sub CopyActionFiles()
        ' The source folder is named by the simulation number, e.g. simulation 3 reads from
        ' InstantaneousData\3.
        Dim oSourcePath As String = String.Format("{0}\{1}\{2}\{3}", oCurDir, "ContinuousInjection", "InstantaneousData", Me.oSimulationNumber)

        Dim oActionPath As String = String.Format("{0}\{1}\", oCurDir, "ContinuousInjection")
		Dim oInputPath As String = String.Format("{0}\{1}", oActionPath, "input.dat")
		Dim oResidualsPath As String = String.Format("{0}\{1}", oActionPath, "residuals.zip")
		
		' Files an earlier run left behind are overwritten.
		File.Copy(String.Format("{0}\{1}", oSourcePath, "input.dat"), oInputPath, True)
		File.Copy(String.Format("{0}\{1}", oSourcePath, "residuals.zip"), oResidualsPath, True)
	End Sub
	
	''' <summary>
	''' Returns True only when both input.dat and residuals.zip exist; the loop keeps polling while
	''' input.dat is missing or residuals.zip is present, and exits early once both are there.
	''' </summary>
	Private Function CheckInputAndResiduals() As Boolean
		Dim oValidate As Boolean = False
		Dim oActionPath As String = String.Format("{0}\{1}\", oCurDir, "ContinuousInjection")
		Dim oInputPath As String = String.Format("{0}\{1}", oActionPath, "input.dat")
		Dim oResidualsPath As String = String.Format("{0}\{1}", oActionPath, "residuals.zip")
		
		While System.IO.File.Exists(oInputPath) = False Or System.IO.File.Exists(oResidualsPath) = True
			If System.IO.File.Exists(oInputPath) = True And System.IO.File.Exists(oResidualsPath) = True Then
				oValidate = True
				Exit While
			End If
		End While
		If System.IO.File.Exists(oInputPath) = True And System.IO.File.Exists(oResidualsPath) = True Then
			oValidate = True
		End If
		
		Return oValidate
		
	End Function
	
	Private Sub UnzipFile()
		
		' Same directory switch as CreateMassFluxFiles, so the batch file runs inside
		' ContinuousInjection.
		ChDir(String.Format("{0}\{1}", oCurDir, "ContinuousInjection"))
		Dim oBatchPath As String = String.Format("{0}\{1}\{2}.bat", oCurDir, "ContinuousInjection", "Unzipresiduals")
		Shell(oBatchPath, AppWinStyle.MinimizedFocus, False)
		ChDir(String.Format("{0}\{1}\{2}", oCurDir, "ContinuousInjection", "..")) '// back to starting dir.
		
	End Sub
	
	''' <summary>
	''' Polls without pausing until residuals.dat exists, then returns True.
	''' </summary>
	Private Function CheckFileUnzipped() As Boolean
		
		Dim oValidate As Boolean = False
		Dim oActionPath As String = String.Format("{0}\{1}\", oCurDir, "ContinuousInjection")
		Dim oResidualDatPath As String = String.Format("{0}\{1}", oActionPath, "residuals.dat")
		
		While System.IO.File.Exists(oResidualDatPath) = False
			If System.IO.File.Exists(oResidualDatPath) = True Then
				oValidate = True
				Exit While
			End If
		End While
		If System.IO.File.Exists(oResidualDatPath) = True Then
			oValidate = True
		End If
		
		Return oValidate
	End Function
	
End Class
