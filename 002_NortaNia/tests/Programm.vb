Imports System.IO
Imports NortaNia
Imports Xunit

' The program keeps its state in modules and default form instances: tests run one after another.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Brings the program into the state its start leaves (HFStart_Load): the root \PELLANIA (on Linux
''' /PELLANIA, as the program's drive is ""), its folders and the demo day files. Modal notices
''' (StepMsg) are suppressed as the program does while one is open (FrmMBn = "a").
''' </summary>
Public Module Programm
    ''' <summary>The test assembly's folder (with the demo set); under -noappdomain the domain's base is the runner's.</summary>
    Public ReadOnly Testordner As String = Path.GetDirectoryName(GetType(Programm).Assembly.Location)
    Public ReadOnly Wurzel As String = Path.Combine(Path.GetPathRoot(Directory.GetCurrentDirectory()), Glvar.Tp_Inst)

    Public Sub Neu()
        If Directory.Exists(Wurzel) Then Directory.Delete(Wurzel, True)
    End Sub

    ''' <summary>Starts the main window as the program does and leaves it open.</summary>
    Public Function Starte() As HFStart
        Glvar.FrmMBn = "a"
        Dim f As HFStart = NortaNia.My.MyProject.Forms.HFStart
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>The root as the program's start leaves it, with the demo day files.</summary>
    Public Sub MitDemodaten()
        If Not Directory.Exists(Path.Combine(Wurzel, "VDSYST")) Then Starte()
        Dim q As String = Path.Combine(Testordner, "Demo", "BOERSEN", "EUREX_1")
        For Each d As String In Directory.GetFiles(q)
            File.Copy(d, Path.Combine(Wurzel, "BOERSEN", "EUREX_1", Path.GetFileName(d)), True)
        Next
        Glvar.FrmMBn = "a"
    End Sub

    ''' <summary>Raises a control's event as the user does (On&lt;Event&gt;).</summary>
    Public Sub Ereignis(c As Control, n As String, e As EventArgs)
        GetType(Control).GetMethod(n, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {e})
        Application.DoEvents()
    End Sub

    Public Sub Klick(c As Control)
        Ereignis(c, "OnClick", EventArgs.Empty)
    End Sub
End Module
