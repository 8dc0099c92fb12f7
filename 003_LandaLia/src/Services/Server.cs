using System;

namespace LandaLia.Services
{
    /// <summary>
    /// Thin owner of the shared port; several Server objects would all use the same static port.
    /// </summary>
    public class Server : IDisposable
    {
        #region VARIABLES
        /// <summary>
        /// Static, so it is shared across Server instances; CloseClient clears it once the port is disposed.
        /// </summary>
        static AltaCom.Port _Client = null;
        #endregion

        #region ACCESSORS
        // Unit Communications
        public AltaCom.Port Client
        {
            get
            {
                // Created lazily on first access, which means even CloseClient will build a fresh
                // port if none exists yet.
                if (_Client == null)
                    _Client = new AltaCom.Port();
                return _Client;
            }
        }

        public bool OpenClient(string ip)
        {
            try
            {
                // Set before every connect so the port is in Excel mode whichever path reaches it.
                Client.Excel = true;
                if (Client.IsConnected)
                {
                    // Drops any previous connection first so a reconnect to a new address never
                    // leaves two links.
                    Client.RemoteDisconnect();
                };

                // Only an empty string maps to localhost here; null passes through to
                // RemoteConnect.
                if (ip == "")
                    ip = "localhost";
                Client.RemoteConnect(ip);

                // Success is judged by the state after the call, not by any return value from
                // RemoteConnect.
                if (Client.IsConnected)
                    return true;
                return false;
            }
            catch(Exception)
            {
                return false;
            }
        }

        private bool CloseClient()
        {
            try
            {
                Client.RemoteDisconnect();
                Client.Dispose();
                // Cleared so that a later Client access builds a new port instead of returning the
                // disposed one.
                _Client = null;
                return true;
            }
            catch (Exception)
            {
                return false;
            }
        }
        #endregion

        #region IDisposable Support
        private bool disposedValue = false;

        protected virtual void Dispose(bool disposing)
        {
            // Runs on every call before the flag check, so repeated Dispose calls disconnect and
            // dispose the port again.
            CloseClient();

            if (!disposedValue)
            {
                disposedValue = true;
            }
        }

        public void Dispose()
        {
            // Do not change this code.Put clean-up code in Dispose(bool disposing) above.
            Dispose(true);
            GC.SuppressFinalize(this);
        }
        #endregion
    }
}
