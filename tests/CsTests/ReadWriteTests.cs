using System;
using System.Diagnostics;
using System.IO;
using System.Text;
using ReadWrite.MSXE1516_WebReference;
using ReadWrite.MXCommon_WebReference;
using Xunit;

namespace CsTests
{
  /// <summary>The library's proxies over SOAP against the stand-in module.</summary>
  public class ReadWriteTests : StandInTest
  {
    [Fact]
    public void SynchronousCallsGiveTheResponseAndTheOutValues()
    {
      MSXE1516 module = Proxy();
      int syserrno;
      ulong value;
      DefaultResponse response = module.DigitalIOGetNumber(out value);
      Assert.Equal(0, response.iReturnValue);
      Assert.Equal(16UL, value);
      Assert.Equal(0, module.DigitalIOInitPortConfiguration(1, 1, out syserrno));
      Assert.Equal(0, module.DigitalIOWriteAllChannelsValue(0x0C, out syserrno));
      Assert.Equal(0, module.DigitalIOReadChannelValue(3, out value).iReturnValue);
      Assert.Equal(1UL, value);
    }

    [Fact]
    public void BeginEndCallGivesTheOutValues()
    {
      MSXE1516 module = Proxy();
      ulong status, value, info;
      int syserrno;
      module.IOWatchdogInitAndStart(2, 5, 0, 0, out syserrno);
      IAsyncResult call = module.BeginIOWatchdogGetStatusAndValue(0, null, null);
      DefaultResponse response = module.EndIOWatchdogGetStatusAndValue(call, out status, out value, out info);
      Assert.Equal(0, response.iReturnValue);
      Assert.Equal(1UL, status);
      Assert.InRange(value, 4UL, 5UL);
    }

    [Fact]
    public void CompletedEventGivesTheResultAndTheOutValues()
    {
      MSXE1516 module = Proxy();
      int syserrno;
      module.DigitalIOInitPortConfiguration(0, 1, out syserrno);
      module.DigitalIOWriteChannelValue(1, 1, out syserrno);
      Module.Command("short 3");
      DigitalIOTestShortCircuitCompletedEventArgs completed = null;
      module.DigitalIOTestShortCircuitCompleted += (sender, e) => completed = e;
      module.DigitalIOTestShortCircuitAsync(0);
      Assert.True(WaitUntil(() => completed != null));
      Assert.Null(completed.Error);
      Assert.Equal(0, completed.Result.iReturnValue);
      Assert.Equal(3UL, completed.ulValue);
    }

    [Fact]
    public void ErrorsComeBackAsMinusOneAndAnErrnoThatStrerrorExplains()
    {
      int syserrno;
      Assert.Equal(-1, Proxy().DigitalIOInitPortConfiguration(8, 1, out syserrno));
      Assert.Equal(22, syserrno);
      ulong value;
      DefaultResponse response = Proxy().DigitalIOReadChannelValue(16, out value);
      Assert.Equal(-1, response.iReturnValue);
      Assert.Equal(22, response.syserrno);
      byte[] text;
      Assert.Equal(0, new MXCommon { Url = "http://127.0.0.1:5555" }.Strerror(syserrno, out text));
      Assert.Equal("Invalid argument", Encoding.ASCII.GetString(text));
    }

    [Fact]
    public void ExamplePrintsWhatItWroteAndReadBack()
    {
      string example = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Example.exe");
      var start = new ProcessStartInfo("mono", "\"" + example + "\" 127.0.0.1") { RedirectStandardOutput = true, UseShellExecute = false };
      using (Process process = Process.Start(start))
      {
        string output = process.StandardOutput.ReadToEnd();
        Assert.True(process.WaitForExit(10000));
        Assert.Contains("DigitalIOGetNumber: 0, channels: 16", output);
        Assert.Contains("channel 1 written 1, read back 1", output);
        Assert.Contains("all channels written 0x0003, read back 0x0003", output);
        Assert.Contains("BeginDigitalIOGetNumber/EndDigitalIOGetNumber: 0, channels: 16", output);
        Assert.Contains("DigitalIOReadAllChannelsValueCompleted: 0, value 0x0000", output);
      }
    }
  }
}
