using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Net.Sockets;
using System.Reflection;
using System.Threading;
using System.Threading.Tasks;
using System.Windows.Forms;
using ReadWrite.MSXE1516_WebReference;
using StandIn;
using Xunit;

[assembly: CollectionBehavior(DisableTestParallelization = true)]

namespace CsTests
{
  /// <summary>
  /// Base of the tests: starts the stand-in module for each test, shows forms in a working folder
  /// of their own, answers their dialogs, and closes the forms before the module stops.
  /// </summary>
  public class StandInTest : IDisposable
  {
    protected readonly MSXE1516StandIn Module = new MSXE1516StandIn();
    protected readonly string Folder = Path.Combine(Path.GetTempPath(), "msxe1516-" + Guid.NewGuid().ToString("N"));
    readonly string startFolder = Environment.CurrentDirectory;
    readonly List<Form> forms = new List<Form>();

    /// <summary>The project's root folder, for the files that ship with the programs.</summary>
    protected static readonly string Root = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", ".."));

    public StandInTest()
    {
      Directory.CreateDirectory(Folder);
      Environment.CurrentDirectory = Folder;
    }

    public void Dispose()
    {
      try
      {
        foreach (Form form in forms.Where(f => !f.IsDisposed)) Dialogs(() => form.Close());
      }
      finally
      {
        Module.Dispose();
        Environment.CurrentDirectory = startFolder;
        Directory.Delete(Folder, true);
      }
    }

    protected T ShowForm<T>() where T : Form, new()
    {
      T form = new T();
      forms.Add(form);
      form.Show();
      Application.DoEvents();
      return form;
    }

    /// <summary>A proxy of the library, to read and change the module's state.</summary>
    protected static MSXE1516 Proxy()
    {
      return new MSXE1516 { Url = "http://127.0.0.1:5555" };
    }

    /// <summary>Closes the module's event port, so that connecting to it is refused.</summary>
    protected void CloseEventPort()
    {
      ((TcpListener)typeof(MSXE1516StandIn).GetField("events", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(Module)).Stop();
    }

    /// <summary>The indicator's colour is set on the test's (the form's) thread only.</summary>
    protected static void AssertPaintedOnTheFormsThread(TextBox indicator, Action action)
    {
      var painters = new List<Thread>();
      indicator.BackColorChanged += delegate { painters.Add(Thread.CurrentThread); };
      action();
      Assert.All(painters, painter => Assert.Same(Thread.CurrentThread, painter));
    }

    /// <summary>
    /// Runs the action while the console commands are sent over and over (their printed lines
    /// dropped), so that frames still stream in while the program stops.
    /// </summary>
    protected void WhileFramesStream(Action action, params string[] commands)
    {
      TextWriter console = Console.Out;
      bool done = false;
      Console.SetOut(TextWriter.Null);
      Task burst = Task.Run(() => { for (int i = 0; !done; i++) Module.Command(commands[i % commands.Length]); });
      try
      {
        Thread.Sleep(200);
        action();
      }
      finally
      {
        done = true;
        burst.Wait();
        Console.SetOut(console);
      }
    }

    protected static T Find<T>(Form form, string name) where T : Control
    {
      return (T)form.Controls.Find(name, true)[0];
    }

    protected static void TypeAddress(Form form, params string[] parts)
    {
      for (int i = 0; i < 4; i++) Find<TextBox>(form, "TB_IPAddress_" + i).Text = parts[i];
    }

    protected static string Address(Form form)
    {
      return string.Join(".", new[] { 0, 1, 2, 3 }.Select(i => Find<TextBox>(form, "TB_IPAddress_" + i).Text));
    }

    protected static void Click(Form form, string name)
    {
      Find<Button>(form, name).PerformClick();
      Application.DoEvents();
    }

    /// <summary>
    /// Runs the action and answers its dialogs: each message box is read and closed; in the
    /// form's file dialog (named by its field) the file name is typed and accepted.
    /// </summary>
    protected static List<string> Dialogs(Action action, Form owner = null, string dialogField = null, string fileName = null)
    {
      var texts = new List<string>();
      const BindingFlags hidden = BindingFlags.NonPublic | BindingFlags.Instance;
      FileDialog dialog = dialogField == null ? null : (FileDialog)owner.GetType().GetField(dialogField, hidden).GetValue(owner);
      var timer = new System.Windows.Forms.Timer { Interval = 20 };
      timer.Tick += delegate
      {
        foreach (Form box in Application.OpenForms.Cast<Form>().ToArray())
        {
          if (box.GetType().Name != "MessageBoxForm") continue;
          texts.Add((string)box.GetType().GetField("msgbox_text", hidden).GetValue(box));
          box.Close();
        }
        Form dialogForm = dialog == null ? null : (Form)typeof(FileDialog).GetField("form", hidden).GetValue(dialog);
        if (dialogForm != null && dialogForm.Visible)
        {
          ((ComboBox)typeof(FileDialog).GetField("fileNameComboBox", hidden).GetValue(dialog)).Text = fileName;
          ((Button)typeof(FileDialog).GetField("openSaveButton", hidden).GetValue(dialog)).PerformClick();
        }
      };
      timer.Start();
      try
      {
        action();
      }
      finally
      {
        timer.Dispose();
      }
      return texts;
    }

    /// <summary>Lets the forms run until the condition holds, for five seconds at most.</summary>
    protected static bool WaitUntil(Func<bool> condition, int milliseconds = 5000)
    {
      Stopwatch watch = Stopwatch.StartNew();
      while (!condition())
      {
        if (watch.ElapsedMilliseconds > milliseconds) return false;
        Application.DoEvents();
        Thread.Sleep(10);
      }
      return true;
    }

    /// <summary>
    /// Starts the program with the INI file as its one argument and answers its "Function error"
    /// message with Return. True when the message came and the program then ended.
    /// </summary>
    protected bool EndsAfterIniMessage(string program, string ini)
    {
      var start = new ProcessStartInfo("mono", "\"" + Path.Combine(AppDomain.CurrentDomain.BaseDirectory, program) + "\" " + ini) { UseShellExecute = false, WorkingDirectory = Folder };
      using (Process process = Process.Start(start))
      {
        string window = "";
        Stopwatch watch = Stopwatch.StartNew();
        while (window == "" && watch.ElapsedMilliseconds < 8000 && !process.HasExited)
        {
          Thread.Sleep(200);
          window = Xdotool("search --name \"Function error\"");
        }
        if (window != "") Xdotool("windowfocus --sync " + window.Split('\n')[0] + " key Return");
        bool ended = process.WaitForExit(5000);
        if (!ended) process.Kill();
        return window != "" && ended;
      }
    }

    static string Xdotool(string arguments)
    {
      var start = new ProcessStartInfo("xdotool", arguments) { RedirectStandardOutput = true, RedirectStandardError = true, UseShellExecute = false };
      using (Process xdotool = Process.Start(start))
      {
        string output = xdotool.StandardOutput.ReadToEnd().Trim();
        xdotool.WaitForExit();
        return output;
      }
    }

    /// <summary>True when a client of the event stream gets a frame after the console command.</summary>
    protected bool FrameSent(string command)
    {
      using (var listener = new TcpClient("127.0.0.1", 8989))
      {
        Thread.Sleep(100);
        Module.Command(command);
        listener.ReceiveTimeout = 300;
        try
        {
          return listener.GetStream().Read(new byte[16], 0, 16) > 0;
        }
        catch (IOException)
        {
          return false;
        }
      }
    }
  }
}
