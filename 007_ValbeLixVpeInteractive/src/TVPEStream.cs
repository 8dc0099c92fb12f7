using System;
using System.IO;
using System.Security;

using System.Runtime.InteropServices;

namespace ValbeLix.VpeInteractive {
	/// <summary>
	/// .Net stream to access vpe stream objects.
	/// </summary>
	/// <remarks>
	/// <p>This class has been derived from <c>System.IO.Stream</c> to provide easy access
	/// to Vpe native streams by participating in the .Net stream hierarchy.</p>
	/// <p>For more information about Streams see the MSDN topic "Stream Class (System.IO)"</p>
	/// </remarks>
	public class TVPEStream : Stream {
		protected IntPtr hVpeStream;

		/// <summary>
		/// Initializes a new TVPEStream instance and assigns the native stream
		/// handle whose functions we will wrap.
		/// </summary>
		/// <param name="hStream">A valid native Vpe Stream handle.</param>
		public TVPEStream(IntPtr hStream) {
			hVpeStream = hStream;
		}

		/// <summary>
		/// Closes the handle if Close was never called. Zeroing it keeps a later Close from closing
		/// it twice.
		/// </summary>
		~TVPEStream() {
			// close any open vpe handles
			if (hVpeStream != IntPtr.Zero) {
				VPEDLL.VpeCloseStream(hVpeStream);
				hVpeStream = IntPtr.Zero;
			}
		}

		public IntPtr ObjectHandle {
			get { return hVpeStream; }
		}

		/// <summary>
		/// Gets a value indicating whether the end of the current stream has
		/// been reached.
		/// </summary>
		public virtual bool IsEof {
			get {
				// A closed stream always counts as at its end.
				if (hVpeStream == IntPtr.Zero) {
					return true;
				}

				if (VPEDLL.VpeStreamIsEof(hVpeStream) == 0) {
					return false;
				}
				
				return true;
			}
		}
		
		public virtual bool State {
			get {
				// A closed stream always reports a failed state.
				if (hVpeStream == IntPtr.Zero) {
					return false;
				}

				if (VPEDLL.VpeGetStreamState(hVpeStream) == 0) {
					return false;
				}
				
				return true;
			}
		}
		
		/// <summary>
		/// Reads the current stream from its start until EOF is reached, writing
		/// the contents to the specified stream.
		/// </summary>
		/// <param name="stream">The stream to write the contents of the current vpe
		/// stream to.
		/// </param>
		/// <remarks>This is a convenience function that allows us to copy the contents
		/// of the current native stream into a .Net stream.</remarks>
		public virtual void WriteTo(Stream stream) {
			byte[] buffer = new byte[4096]; // we'll read no more than 4k at a time
			
			// Rewinds first, so the whole stream is copied whatever the current position.
			Position = 0;
			// Stops at end of data or as soon as the native state reports failure.
			while (!this.IsEof && this.State) {
				// read the source stream, store bytes read
				int nBytes = Read(buffer, 0, 4096);

				// write the buffer to the target stream
				stream.Write(buffer, 0, nBytes);
			}
		}
		
		public override bool CanRead {
			get { return true; }
		}

		public override bool CanSeek {
			get { return true; }
		}

		public override bool CanWrite {
			get { return true; }
		}

		public override long Length {
			get {
				// Length and Position read as 0 once the stream is closed.
				if (hVpeStream == IntPtr.Zero) {
					return 0;
				}

				return VPEDLL.VpeGetStreamSize(hVpeStream);
			}
		}

		public override long Position {
			get {
				if (hVpeStream == IntPtr.Zero) {
					return 0;
				}

				return VPEDLL.VpeGetStreamPosition(hVpeStream);
			}
			set {
				if (hVpeStream == IntPtr.Zero) {
					return;
				}

				// The position goes to the native call as an int.
				VPEDLL.VpeStreamSeek(hVpeStream, (int)value);
			}
		}

		/// <summary>
		/// Close the native vpe stream.
		/// </summary>
		public override void Close() {
			if (hVpeStream != IntPtr.Zero) {
				VPEDLL.VpeCloseStream(hVpeStream);
				hVpeStream = IntPtr.Zero;
			}
			base.Close();
		}

		/// <summary>
		/// Has no effect.
		/// </summary>
		public override void Flush() {
		}

		/// <summary>
		/// Reads a block of bytes from the underlying native stream.
		/// </summary>
		[SuppressUnmanagedCodeSecurity]
		public override int Read([In, Out] byte[] buffer, int offset, int count) {
			if (hVpeStream == IntPtr.Zero) {
				return 0;
			}

			// With offset 0 the native call fills the caller's array directly, with count capped
			// at the array length.
			if (offset == 0) {
				if (count > buffer.Length) {
					count = buffer.Length;
				}
				return VPEDLL.VpeStreamRead(hVpeStream, buffer, count);
			}
			
			// If we reach here, we have to copy the buffer, because the P/Invoke
			// call doesn't know we want a subset of the array
			int i, copied;
			// Otherwise data is read into a 4 KB scratch array and copied in at offset. Example:
			// count 10000 takes reads of 4096, 4096 and 1808 bytes.
			byte[] bytes = new byte[4096]; // We'll read in 4k chunks
			copied = 0;
			while (count > 0) {
				int amount = Math.Min(count, 4096);
				i = VPEDLL.VpeStreamRead(hVpeStream, bytes, amount);
				for (int j = 0; j < i; j++) {
					buffer[j+copied+offset] = bytes[j];
				}
				copied += i;
				// A short read means no more data is available, so the bytes copied so far are
				// returned.
				if (i != amount) {
					// Not all the data was read.
					return copied;
				}
				count -= amount;
			}

			return copied;
		}

		/// <summary>
		/// Writes a block of bytes to the underlying native stream using data read from a buffer.
		/// </summary>
		[SuppressUnmanagedCodeSecurity]
		public override void Write([In,Out] byte[] buffer, int offset, int count) {
			if (hVpeStream == IntPtr.Zero) {
				return;
			}

			if (offset == 0) {
				if (count > buffer.Length) {
					count = buffer.Length;
				}
				// A partial native write is reported as an IOException.
				if (VPEDLL.VpeStreamWrite(hVpeStream, buffer, count) != count) {
					throw new IOException("Writing to TVPEStream failed!");
				}
				return;
			}
			
			// If we have reached here, we have to copy the buffer, because the P/Invoke
			// call doesn't know we want a subset of the array
			byte[] bytes = new byte[4096];
			int total = 0;
			// Sent in 4 KB chunks; if one fails, the chunks before it are already written when the
			// exception is thrown.
			while (count > 0) {
				int amount = Math.Min(count, 4096);
				for (int i = 0; i < amount; i++) {
					bytes[i] = buffer[i+total+offset];
				}
				if (VPEDLL.VpeStreamWrite(hVpeStream, bytes, amount) != amount) {
					throw new IOException("Writing to TVPEStream failed!");
				}
				total += amount;
				count -= amount;
			}
		}

		/// <summary>
		/// Sets the read/write position of the current stream.
		/// </summary>
		public override long Seek(long offset, SeekOrigin loc) {
			if (hVpeStream == IntPtr.Zero) {
				return 0;
			}

			if (loc == SeekOrigin.Begin) {
				VPEDLL.VpeStreamSeek(hVpeStream, (int)offset);
			}
			else if (loc == SeekOrigin.Current) {
				VPEDLL.VpeStreamSeekRel(hVpeStream, (int)offset);
			}
			else if (loc == SeekOrigin.End) {
				VPEDLL.VpeStreamSeekEnd(hVpeStream, (int)offset);
			}
			// Returns the position the native stream reports after the move, not a computed one.
			return this.Position;
		}

		/// <summary>
		/// Not supported; always throws a NotSupportedException.
		/// </summary>
		public override void SetLength(long value) {
			throw new NotSupportedException("SetLength() is not supported by TVPEStream");
		}
	}
}
