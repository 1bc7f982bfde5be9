/*
 * Wraps an FTDI USB port as a byte-stream connection for the base class. The settings (serial
 * number or location, baud rate, data bits, parity, stop bits and flow control) are stored by the
 * constructors, the properties or the Connect overloads, and are applied to the port only when it
 * is configured. Connect either reconfigures a port that is already open, or opens a new one by
 * serial number or location. It then sets the timeouts, subscribes the receive handler and raises
 * the connection status change. Received bytes are read in the handler and passed on through
 * OnDataRx. Most failures are logged and returned as false instead of being thrown.
 */
using System;
using System.Windows.Forms;
using RenleTro.Logger;

namespace RenleTro.FTDI
{
    public class FTDIUSBConnection : RenleTro.Communications.ByteStreamIO
    {

        /// <summary>
        /// Passed to SetTimeouts after the read timeout each time the port is configured.
        /// </summary>
        const int COM_WRITE_TIMEOUT = 1000;

        const int COM_READ_TIMEOUT = 1500;

        private int mReceiveBytesThreshold = 1;

        /// <summary>
        /// Stays null until Connect opens a port or an open port is handed in; IsConnected reports
        /// false while it is null.
        /// </summary>
        private FTDIUSBPort mFTDIUSB;

        /// <summary>
        /// Null or empty means the device is opened by Location instead.
        /// </summary>
        private string mSerialNumber = null;

        /// <summary>
        /// A value of -1 marks it as unset; Connect needs either this or a serial number.
        /// </summary>
        private long mLocation = -1;

        /// <summary>
        /// A value of -1 marks it as unset and makes Connect throw; the checked cast to uint throws
        /// OverflowException above uint.MaxValue.
        /// </summary>
        private long mBaudRate = -1;

        /// <summary>
        /// The defaults here and below give eight data bits, no parity, one stop bit and no flow
        /// control when a constructor does not set them.
        /// </summary>
        private FTDI.Data_Bits mDataBits = FTDI.Data_Bits.Eight;

        private FTDI.Parity mParity = FTDI.Parity.None;

        private FTDI.Stop_Bits mStopBits = FTDI.Stop_Bits.One;

        private FTDI.Flow_Control mFlowControl = FTDI.Flow_Control.NONE;

        /// <summary>
        /// Every setting keeps its default, so a serial number or location and a baud rate must be
        /// set through the properties before Connect, or Connect throws.
        /// </summary>
        public FTDIUSBConnection()
            : base()
        {
        }

        /// <summary>
        /// Adopts an existing port and configures it at once if it is open. Location and serial
        /// number stay unset, so a later Connect only succeeds while this port remains open and
        /// throws InvalidOperationException otherwise.
        /// </summary>
        public FTDIUSBConnection(FTDIUSBPort USBPort, uint BaudRate, FTDI.Data_Bits DataBits, FTDI.Parity Parity, FTDI.Stop_Bits StopBits)
            : base()
        {
            mFTDIUSB = USBPort;
            mBaudRate = BaudRate;
            mDataBits = DataBits;
            mParity = Parity;
            mStopBits = StopBits;
            mFlowControl = FlowControl;

            if (IsConnected)
            {

                mFTDIUSB.SetBaudRate(checked((uint)mBaudRate));
                mFTDIUSB.SetDataCharacteristics(mDataBits, mStopBits, mParity);
                mFTDIUSB.SetFlowControl(mFlowControl, 0, 0);
                mFTDIUSB.SetTimeouts(COM_READ_TIMEOUT, COM_WRITE_TIMEOUT);
                mFTDIUSB.DataReceived += this.mFTDIUSB_DataReceived;

                OnConnectionStatusChanged(true);
            }
        }

        /// <summary>
        /// Same as the next constructor, with no flow control.
        /// </summary>
        public FTDIUSBConnection(uint Location, uint BaudRate, FTDI.Data_Bits DataBits, FTDI.Parity Parity, FTDI.Stop_Bits StopBits)
            : this(Location, BaudRate, DataBits, Parity, StopBits, FTDI.Flow_Control.NONE)
        {
        }

        /// <summary>
        /// Only stores the settings; no port is opened until Connect is called.
        /// </summary>
        public FTDIUSBConnection(uint Location, uint BaudRate, FTDI.Data_Bits DataBits, FTDI.Parity Parity, FTDI.Stop_Bits StopBits, FTDI.Flow_Control FlowControl)
            : base()
        {
            // Clearing the serial number matters because Connect prefers it over the location
            // whenever it is set.
            mSerialNumber = null;
            mLocation = Location;
            mBaudRate = BaudRate;
            mDataBits = DataBits;
            mParity = Parity;
            mStopBits = StopBits;
            mFlowControl = FlowControl;
        }

        public FTDIUSBConnection(string SerialNumber, uint BaudRate, FTDI.Data_Bits DataBits, FTDI.Parity Parity, FTDI.Stop_Bits StopBits)
            : this(SerialNumber, BaudRate, DataBits, Parity, StopBits, FTDI.Flow_Control.NONE)
        {
        }

        public FTDIUSBConnection(string SerialNumber, uint BaudRate, FTDI.Data_Bits DataBits, FTDI.Parity Parity, FTDI.Stop_Bits StopBits, FTDI.Flow_Control FlowControl)
            : base()
        {
            // Marks the location as unset so the device is picked by serial number alone.
            mLocation = -1;
            mSerialNumber = SerialNumber;
            mBaudRate = BaudRate;
            mDataBits = DataBits;
            mParity = Parity;
            mStopBits = StopBits;
            mFlowControl = FlowControl;
        }

        public override bool IsConnected
        {
            get
            {
                if (mFTDIUSB == null)
                    return false;

                return mFTDIUSB.IsConnected;
            }
        }

        public string SerialNumber
        {
            get
            {
                return mSerialNumber;
            }
            set
            {
                mSerialNumber = value;
            }
        }

        public long Location
        {
            get
            {
                return mLocation;
            }
            set
            {
                mLocation = value;
            }
        }

        public long BaudRate
        {
            get
            {
                return mBaudRate;
            }
            set
            {
                mBaudRate = value;
            }
        }

        public FTDI.Data_Bits DataBits
        {
            get
            {
                return mDataBits;
            }
            set
            {
                mDataBits = value;
            }
        }

        public FTDI.Parity Parity
        {
            get
            {
                return mParity;
            }
            set
            {
                mParity = value;
            }
        }

        public FTDI.Stop_Bits StopBits
        {
            get
            {
                return mStopBits;
            }
            set
            {
                mStopBits = value;
            }
        }

        public FTDI.Flow_Control FlowControl
        {
            get
            {
                return mFlowControl;
            }
            set
            {
                mFlowControl = value;
            }
        }

        /// <summary>
        /// Exposes the underlying port, which may be null before a connection is made.
        /// </summary>
        public FTDIUSBPort FTDIStream
        {
            get
            {
                return mFTDIUSB; 
            }
        }

        /// <summary>
        /// Returns true only when the port ends up open and configured. Each call that does not
        /// find an open port creates a new FTDIUSBPort.
        /// </summary>
        public override bool Connect()
        {
            if (mFTDIUSB != null)
            {
                if (mFTDIUSB.IsConnected)
                {

                    // The port is already open, so it is only reconfigured. The receive handler is
                    // removed before it is added, so it stays subscribed only once.
                    mFTDIUSB.SetBaudRate(checked((uint)mBaudRate));
                    mFTDIUSB.SetDataCharacteristics(mDataBits, mStopBits, mParity);
                    mFTDIUSB.SetFlowControl(mFlowControl, 0, 0);
                    mFTDIUSB.SetTimeouts(COM_READ_TIMEOUT, COM_WRITE_TIMEOUT);
                    mFTDIUSB.DataReceived -= this.mFTDIUSB_DataReceived;
                    mFTDIUSB.DataReceived += this.mFTDIUSB_DataReceived;

                    OnConnectionStatusChanged(true);

                    return true;
                }
            }

            // Uses the non-short-circuit "&", so both sides are always evaluated; it throws only
            // when both identifiers are missing. For example, an empty serial number with location
            // 3 passes, and the device is opened by location.
            if (string.IsNullOrEmpty(mSerialNumber) & mLocation < 0)
                throw new InvalidOperationException("Serial Number or Location is Not Set");

            if (mBaudRate < 0)
                throw new InvalidOperationException("Baud Rate is Not Set");

            try
            {

                // When both are set, the serial number wins and the location is ignored.
                if (string.IsNullOrEmpty(mSerialNumber))
                {
                    mFTDIUSB = new FTDIUSBPort();
                    mFTDIUSB.Connect(checked((uint)mLocation));
                }
                else
                {
                    mFTDIUSB = new FTDIUSBPort();
                    mFTDIUSB.Connect(mSerialNumber);
                }

                // If the port did not open, no handler is attached and no status change is raised;
                // control falls through to return false.
                if (mFTDIUSB.IsConnected)
                {

                    mFTDIUSB.SetBaudRate(checked((uint)mBaudRate));
                    mFTDIUSB.SetDataCharacteristics(mDataBits, mStopBits, mParity);
                    mFTDIUSB.SetFlowControl(mFlowControl, 0, 0);
                    mFTDIUSB.SetTimeouts(COM_READ_TIMEOUT, COM_WRITE_TIMEOUT);
                    mFTDIUSB.DataReceived += this.mFTDIUSB_DataReceived;

                    OnConnectionStatusChanged(true);

                    return true;
                }

            }
            catch (Exception ex)
            {
                // The exception is not rethrown, including an OverflowException from the checked
                // casts; callers only see false.
                AppLogger.LogMsg(LogLevel.ERROR, "Exception in FTDIUSBConnection.Connect: {0}", ex.Message);
                return false;
            }

            return false;
        }

        /// <summary>
        /// Returns false for a null port without touching the stored settings.
        /// </summary>
        public bool Connect(FTDIUSBPort FTDIUSB)
        {

            if (FTDIUSB == null)
                return false;

            // An open port is stored and configured with the stored settings. A closed one falls back
            // to the stored settings and does not use this argument.
            if (FTDIUSB.IsConnected)
                mFTDIUSB = FTDIUSB;

            return Connect();

        }

        public bool Connect(uint Location, uint BaudRate, FTDI.Data_Bits DataBits, FTDI.Parity Parity, FTDI.Stop_Bits StopBits)
        {
            return Connect(Location, BaudRate, DataBits, Parity, StopBits, FTDI.Flow_Control.NONE);
        }

        /// <summary>
        /// Setting the serial number to null makes the location the active identifier for the
        /// following Connect.
        /// </summary>
        public bool Connect(uint Location, uint BaudRate, FTDI.Data_Bits DataBits, FTDI.Parity Parity, FTDI.Stop_Bits StopBits, FTDI.Flow_Control FlowControl)
        {
            mLocation = Location;
            mSerialNumber = null;
            mBaudRate = BaudRate;
            mDataBits = DataBits;
            mParity = Parity;
            mStopBits = StopBits;
            mFlowControl = FlowControl;

            return Connect();
        }

        public bool Connect(string SerialNumber,uint BaudRate, FTDI.Data_Bits DataBits, FTDI.Parity Parity, FTDI.Stop_Bits StopBits)
        {
            return Connect(SerialNumber, BaudRate, DataBits, Parity, StopBits, FTDI.Flow_Control.NONE);
        }

        /// <summary>
        /// Setting the location to -1 makes the serial number the active identifier.
        /// </summary>
        public bool Connect(string SerialNumber, uint BaudRate, FTDI.Data_Bits DataBits, FTDI.Parity Parity, FTDI.Stop_Bits StopBits, FTDI.Flow_Control FlowControl)
        {
            mSerialNumber = SerialNumber;
            mLocation = -1;
            mBaudRate = BaudRate;
            mDataBits = DataBits;
            mParity = Parity;
            mStopBits = StopBits;
            mFlowControl = FlowControl;

            return Connect();
        }

        /// <summary>
        /// Listeners are told the link is down before the port is closed and disposed. Exceptions
        /// are logged, not rethrown, and the disposed port reference is kept.
        /// </summary>
        public override void Disconnect()
        {
            try
            {
                OnConnectionStatusChanged(false);
                mFTDIUSB.Disconnect();
                mFTDIUSB.Dispose();
            }
            catch (Exception ex)
            {
                AppLogger.LogMsg(LogLevel.ERROR, "Exception in FTDIUSBConnection.Disconnect: {0}", ex.Message);
            }
        }
                
        /// <summary>
        /// Any unread received bytes and any unsent output are discarded before writing, so replies
        /// from earlier traffic are lost. Returns true once Write returns without throwing.
        /// </summary>
        public override bool Send(byte[] Buffer, int Size)
        {

            try
            {

                mFTDIUSB.DiscardOutBuffer();
                mFTDIUSB.DiscardInBuffer();
                mFTDIUSB.Write(Buffer, 0, Size);

                return true;
            }
            catch (Exception ex)
            {
                AppLogger.LogMsg(LogLevel.ERROR, "Exception in FTDISUBConnection.Send: {0}", ex.Message);
                return false;
            }

        }

        /// <summary>
        /// Runs on each DataReceived event and reads exactly the announced count.
        /// </summary>
        private void mFTDIUSB_DataReceived(FTDIUSBPort sender, uint BytesReceived)
        {
            try
            {

                // The checked conversion throws OverflowException above int.MaxValue; the catch
                // below logs it.
                int _BytesRX = checked((int)BytesReceived);

                if (_BytesRX > 0)
                {
                    // The length equals the count; for 5 bytes it is 5 - 1 + 1 = 5.
                    byte[] _RXBuffer = new byte[_BytesRX - 1 + 1];

                    mFTDIUSB.Read(_RXBuffer, 0, _BytesRX);

                    // Hands the buffer and its count to the base class, which passes the data on
                    // to its listeners.
                    OnDataRx(_RXBuffer, _BytesRX);
                }

            }
            catch (Exception ex)
            {
                AppLogger.LogMsg(LogLevel.ERROR, "Exception in ReaderCommunication.mSerialPort_DataReceived: {0}", ex.Message);
            }
        }
    }
}
