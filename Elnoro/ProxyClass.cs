/*
 * Changes the WinINet proxy setting for the process: SetProxyServer fills an INTERNET_PROXY_INFO,
 * copies it into unmanaged memory, passes it to InternetSetOption with a null handle, then frees
 * all the memory it allocated.
 */
using System;
using System.Runtime.InteropServices;

namespace Elnoro
{
    public class ProxyClass
    {
        /// <summary>
        /// Define DLL Wininet Using
        /// </summary>
        [DllImport("wininet.dll", EntryPoint = "InternetSetOption", SetLastError = true)]
        //设置Internet选项
        private static extern bool InternetSetOption(IntPtr hInternet, int dwOption, IntPtr lpBuffer, int lpdwBufferLength);

        // Proxy Api Structure
        public struct INTERNET_PROXY_INFO // Proxy Structure
        {
            public int dwAccessType;
            /// <summary>
            /// Holds an unmanaged ANSI string pointer, zero when no proxy is set.
            /// </summary>
            public IntPtr proxy;
            public IntPtr proxyBypass;
        }

        /// <summary>
        /// 设置代理服务器, Set Proxy
        /// </summary>
        /// <param name="proxyServerAddress">代理服务器:端口，如 10.10.10.100:8080， Proxy Server:Port, such as 10.10.10.100:8080</param>
        public void SetProxyServer(string proxyServerAddress)
        {
            // if IP address is null, cancel Proxy 
            INTERNET_PROXY_INFO proxyInfo;
            // Both null and "" take this branch, so no strings are allocated and both pointers
            // stay zero.
            if (string.IsNullOrEmpty(proxyServerAddress))
            {
                proxyInfo.dwAccessType = 1;
                proxyInfo.proxy = IntPtr.Zero;
                proxyInfo.proxyBypass = IntPtr.Zero;
            }
            else
            {
                // set Proxy
                proxyInfo.dwAccessType = 3;
                // These ANSI copies live in HGlobal memory owned by this method and are released
                // at its end.
                proxyInfo.proxy = Marshal.StringToHGlobalAnsi(proxyServerAddress);
                proxyInfo.proxyBypass = Marshal.StringToHGlobalAnsi("local");
            }

            //Response information to the proxy
            IntPtr proxyPtr = Marshal.AllocCoTaskMem(Marshal.SizeOf(proxyInfo));
            // The false argument is right because the new buffer holds no earlier struct whose
            // contents would need releasing.
            Marshal.StructureToPtr(proxyInfo, proxyPtr, false);
            InternetSetOption(IntPtr.Zero, 38, proxyPtr, Marshal.SizeOf(proxyInfo));

            Marshal.FreeCoTaskMem(proxyPtr);
            // The zero checks skip the cancel case, where nothing was allocated.
            if (proxyInfo.proxy != IntPtr.Zero)
            {
                Marshal.FreeHGlobal(proxyInfo.proxy);
            }
            if (proxyInfo.proxyBypass != IntPtr.Zero)
            {
                Marshal.FreeHGlobal(proxyInfo.proxyBypass);
            }
        }
    }
}
