using System;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Threading;
using System.Threading.Tasks;
using Xunit;

namespace JallaTor.Tests
{
    public class KaNestTests
    {
        // Accepts one client, reads its request, answers with the reply in two packets (its first
        // `first` bytes, then the rest) and waits for the close, or hangs up at once.
        static Task<byte[]> Serve(TcpListener listener, byte[] reply, int requestLen, int first, bool hangUp = false)
        {
            return Task.Run(() =>
            {
                using (TcpClient c = listener.AcceptTcpClient())
                {
                    c.ReceiveTimeout = 10000;
                    NetworkStream s = c.GetStream();
                    byte[] req = new byte[requestLen];
                    int n = 0, r;
                    while (n < requestLen && (r = s.Read(req, n, requestLen - n)) > 0)
                        n += r;
                    s.Write(reply, 0, first);
                    Thread.Sleep(100);
                    s.Write(reply, first, reply.Length - first);
                    if (!hangUp)
                        s.Read(new byte[1], 0, 1);
                    return req;
                }
            });
        }

        // The reply is head followed by bodyLen bytes of 0x5A; Send returns its first
        // `returned` bytes, also when the body comes in two packets: the short form gives the
        // TLV, the long form the TLV (also past the first 1024 bytes), no 0x70 two bytes.
        [Theory]
        [InlineData(new byte[] { 0x70, 0x03 }, 3, 5)]
        [InlineData(new byte[] { 0x70, 0x82, 0x01, 0x04 }, 260, 264)]
        [InlineData(new byte[] { 0x70, 0x82, 0x05, 0x00 }, 1280, 1284)]
        [InlineData(new byte[] { 0x6F, 0x03 }, 3, 2)]
        public void Send_ReturnsReplyAsHex(byte[] head, int bodyLen, int returned)
        {
            byte[] reply = head.Concat(Enumerable.Repeat((byte)0x5A, bodyLen)).ToArray();
            byte[] cmd = { 0x00, 0xA4, 0x04, 0x00 };
            TcpListener listener = new TcpListener(IPAddress.Loopback, 0);
            listener.Start();
            try
            {
                Task<byte[]> server = Serve(listener, reply, cmd.Length, head.Length + 1);
                KaNest kanest = new KaNest("127.0.0.1", ((IPEndPoint)listener.LocalEndpoint).Port);
                string respMsg, resultMsg;
                Assert.Equal(0, kanest.Send(cmd, out respMsg, out resultMsg));
                Assert.Equal("", resultMsg);
                string expected = string.Concat(reply.Take(returned).Select(b => b.ToString("X2") + " "));
                Assert.Equal(expected, respMsg);
                Assert.True(server.Wait(10000));
                Assert.Equal(cmd, server.Result);
            }
            finally
            {
                listener.Stop();
            }
        }

        // The server hangs up after 4 of the 7 bytes its reply declares.
        [Fact]
        public void Send_ShortReplyIsAnError()
        {
            TcpListener listener = new TcpListener(IPAddress.Loopback, 0);
            listener.Start();
            try
            {
                Task<byte[]> server = Serve(listener, new byte[] { 0x70, 0x05, 0xAA, 0xBB }, 1, 3, true);
                string respMsg, resultMsg;
                Assert.Equal(1, new KaNest("127.0.0.1", ((IPEndPoint)listener.LocalEndpoint).Port).Send(new byte[] { 0x01 }, out respMsg, out resultMsg));
                Assert.Equal("70 05 AA BB ", respMsg);
                Assert.StartsWith("An error occurs while waiting for response from KaNest server", resultMsg);
            }
            finally
            {
                listener.Stop();
            }
        }

        [Fact]
        public void Send_RefusedConnection()
        {
            TcpListener listener = new TcpListener(IPAddress.Loopback, 0);
            listener.Start();
            int port = ((IPEndPoint)listener.LocalEndpoint).Port;
            listener.Stop();
            string respMsg, resultMsg;
            Assert.Equal(1, new KaNest("127.0.0.1", port).Send(new byte[] { 0x01 }, out respMsg, out resultMsg));
            Assert.Equal("", respMsg);
            Assert.StartsWith("An error occurs when trying to connect to the KaNest server (IP: 127.0.0.1 Port: " + port + ").", resultMsg);
        }
    }
}
