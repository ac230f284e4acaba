// Short example of the ReadWrite library: reads and writes the channels of an MSX-E1516 module
// whose address is given as the only argument (for example 127.0.0.1).
using System;
using System.Threading;
using ReadWrite.MSXE1516_WebReference;

namespace ReadWrite.Example
{
    class Example
    {
        static int Main(string[] args)
        {
            if (args.Length != 1)
            {
                Console.WriteLine("usage: Example <module address>");
                return 1;
            }
            MSXE1516 module = new MSXE1516();
            module.Url = "http://" + args[0] + ":5555";
            module.Timeout = 2000;
            int syserrno;
            ulong value;

            // Synchronous calls
            DefaultResponse response = module.DigitalIOGetNumber(out value);
            Console.WriteLine("DigitalIOGetNumber: " + response.iReturnValue + ", channels: " + value);
            Console.WriteLine("DigitalIOInitPortConfiguration(port 0, output): " + module.DigitalIOInitPortConfiguration(0, 1, out syserrno));
            for (ulong channel = 0; channel < 2; channel++)
            {
                module.DigitalIOWriteChannelValue(channel, channel, out syserrno);
                module.DigitalIOReadChannelValue(channel, out value);
                Console.WriteLine("channel " + channel + " written " + channel + ", read back " + value);
            }
            module.DigitalIOWriteAllChannelsValue(0x0003, out syserrno);
            module.DigitalIOReadAllChannelsValue(out value);
            Console.WriteLine("all channels written 0x0003, read back 0x" + value.ToString("X4"));
            Console.WriteLine("DigitalIOReleasePortConfiguration(port 0): " + module.DigitalIOReleasePortConfiguration(0, out syserrno));

            // Begin/End call
            IAsyncResult call = module.BeginDigitalIOGetNumber(null, null);
            response = module.EndDigitalIOGetNumber(call, out value);
            Console.WriteLine("BeginDigitalIOGetNumber/EndDigitalIOGetNumber: " + response.iReturnValue + ", channels: " + value);

            // XxxAsync call and its XxxCompleted event
            ManualResetEvent completed = new ManualResetEvent(false);
            module.DigitalIOReadAllChannelsValueCompleted += delegate(object sender, DigitalIOReadAllChannelsValueCompletedEventArgs e)
            {
                if (e.Error != null)
                    Console.WriteLine("DigitalIOReadAllChannelsValueAsync failed: " + e.Error.Message);
                else
                    Console.WriteLine("DigitalIOReadAllChannelsValueCompleted: " + e.Result.iReturnValue + ", value 0x" + e.ulValue.ToString("X4"));
                completed.Set();
            };
            module.DigitalIOReadAllChannelsValueAsync();
            completed.WaitOne(5000);
            return 0;
        }
    }
}
