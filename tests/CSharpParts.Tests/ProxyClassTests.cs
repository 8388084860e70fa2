/*
 * Checks that ProxyClass.SetProxyServer changes the proxy settings that WinINet reports. Query
 * reads those settings back with InternetQueryOption. The test sets a proxy, reads it, then clears
 * it with an empty string and reads again.
 */
using System;
using System.Runtime.InteropServices;
using Elnoro;
using Xunit;

namespace CSharpParts.Tests
{
    public class ProxyClassTests
    {
        [DllImport("wininet.dll")]
        private static extern bool InternetQueryOption(IntPtr hInternet, int dwOption, IntPtr lpBuffer, ref int lpdwBufferLength);

        /// <summary>
        /// Allocates a buffer the size of the struct, with size passed by ref, and asserts that the
        /// query succeeded. It then copies the struct and both ANSI strings out inside the try,
        /// before the finally frees the buffer.
        /// </summary>
        private static ProxyClass.INTERNET_PROXY_INFO Query(out string proxy, out string bypass)
        {
            int size = Marshal.SizeOf(typeof(ProxyClass.INTERNET_PROXY_INFO));
            IntPtr buffer = Marshal.AllocCoTaskMem(size);
            try
            {
                Assert.True(InternetQueryOption(IntPtr.Zero, 38, buffer, ref size));
                var info = (ProxyClass.INTERNET_PROXY_INFO)Marshal.PtrToStructure(buffer, typeof(ProxyClass.INTERNET_PROXY_INFO));
                proxy = Marshal.PtrToStringAnsi(info.proxy);
                bypass = Marshal.PtrToStringAnsi(info.proxyBypass);
                return info;
            }
            finally { Marshal.FreeCoTaskMem(buffer); }
        }

        [Fact]
        public void SetProxyServerAppliesAndRemovesTheProxy()
        {
            var proxyClass = new ProxyClass();
            proxyClass.SetProxyServer("127.0.0.1:8080");
            var info = Query(out string proxy, out string bypass);
            Assert.Equal(3, info.dwAccessType);
            Assert.Equal("127.0.0.1:8080", proxy);
            Assert.Equal("local", bypass);

            proxyClass.SetProxyServer("");
            info = Query(out proxy, out bypass);
            // After clearing, the test expects access type 1 and a null proxy string.
            // PtrToStringAnsi gives null for a zero pointer.
            Assert.Equal(1, info.dwAccessType);
            Assert.Null(proxy);
        }
    }
}
