// Stand-in for the weather station's AltaCom device library (not to be had here): the members the
// add-in calls. RemoteConnect opens TCP to the weather server at the given address, on the port in the
// ALTACOM_PORT environment variable (default 5555), and each line read raises OnReceived.
using System;
using System.IO;
using System.Net.Sockets;
using System.Threading;

namespace AltaCom
{
    public class Port : IDisposable
    {
        public enum DriverSetting { DriverAltaC2, DriverAltaC4X, DriverAltaC4XR }

        public enum ConnectionStatus { Disconnected, Connected }

        public delegate void OnConnectionEventHandler(object sender, ConnectionStatus e);
        public delegate void OnReceivedEventHandler(object sender, Weather e);

        public event OnConnectionEventHandler OnConnection;
        public event OnReceivedEventHandler OnReceived;

        TcpClient _Client;
        bool _Disposed;

        public bool Excel { get; set; }

        public DriverSetting SetDriver { get; set; }

        public bool IsConnected
        {
            get { return _Client != null && _Client.Connected; }
        }

        public void RemoteConnect(string ip)
        {
            if (_Disposed)
                throw new ObjectDisposedException(nameof(Port));
            string setting = Environment.GetEnvironmentVariable("ALTACOM_PORT");
            TcpClient client = new TcpClient();
            client.Connect(ip, string.IsNullOrEmpty(setting) ? 5555 : int.Parse(setting));
            _Client = client;
            new Thread(() => Read(client)) { IsBackground = true }.Start();
            OnConnection?.Invoke(this, ConnectionStatus.Connected);
        }

        void Read(TcpClient client)
        {
            try
            {
                using (StreamReader lines = new StreamReader(client.GetStream()))
                {
                    string line;
                    while ((line = lines.ReadLine()) != null && _Client == client)
                        OnReceived?.Invoke(this, Weather.Parse(line));
                }
            }
            catch (Exception ex) when (ex is IOException || ex is ObjectDisposedException)
            {
                // The connection was closed by RemoteDisconnect or by the server.
            }
        }

        public void RemoteDisconnect()
        {
            if (_Client == null)
                return;
            _Client.Close();
            _Client = null;
            OnConnection?.Invoke(this, ConnectionStatus.Disconnected);
        }

        public void Dispose()
        {
            RemoteDisconnect();
            _Disposed = true;
        }
    }
}
