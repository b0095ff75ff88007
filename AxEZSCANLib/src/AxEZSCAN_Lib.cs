/*
 * Turns callbacks from the EZSCANLib event interface into .NET events: the multicaster receives
 * each callback, packs its arguments into an event object and passes it to the owning AxEzScan's
 * Raise method for that event, with the parent as sender. The argument classes expose public
 * fields, so handlers can read them and, for band data, change them.
 */
using System;
using System.Runtime.InteropServices;
using System.Security.Permissions;
using System.Windows.Forms;

namespace AxEZSCANLib
{
	public class _DEzScanEvents_EndScanEvent
	{
		public int result;
		public int page;
	
		public _DEzScanEvents_EndScanEvent(int result,int page)
		{
			this.result = result;
			this.page = page;
		}
	}

	public class _DEzScanEvents_BandBmpEvent
	{
		public int	offset_y;
		public int	total_y;
		public int	width;
		public int	height;
		public int	hBitmap;

		public _DEzScanEvents_BandBmpEvent(int offset_y,int total_y,int width,int height,int hBitmap)
		{
			this.offset_y = offset_y;
			this.total_y = total_y;
			this.width = width;
			this.height = height;
			this.hBitmap = hBitmap;
		}
	}

	public class _DEzScanEvents_BandDataEvent
	{
		public int		offset_y;
		public int		total_y;
		public int		width;
		public int		height;
		public string	pDatInfo;
		public string	pDat;
		public _DEzScanEvents_BandDataEvent( int offset_y,int total_y,int width,int height,
			string pDatInfo, string pDat )
		{
			this.offset_y = offset_y;
			this.total_y = total_y;
			this.width = width;
			this.height = height;
			this.pDatInfo = pDatInfo;
			this.pDat = pDat;
		}
	}

	public delegate void _DEzScanEvents_EndScanEventHandler(object sender, _DEzScanEvents_EndScanEvent e);
	public delegate void _DEzScanEvents_BandBmpEventHandler(object sender, _DEzScanEvents_BandBmpEvent e);
	public delegate void _DEzScanEvents_BandDataEventHandler(object sender, _DEzScanEvents_BandDataEvent e);


	/// <summary>
	/// With ClassInterfaceType.None, COM clients see no generated class interface, only the
	/// interfaces the class implements, here the event interface.
	/// </summary>
	[ClassInterface(ClassInterfaceType.None)]
	public class AxEzScanEventMulticaster : EZSCANLib._DEzScanEvents
	{			 
		/// <summary>
		/// Set once by the constructor; every callback forwards to it, so a null parent makes each
		/// callback throw.
		/// </summary>
		private AxEzScan parent;
	
		public AxEzScanEventMulticaster(AxEzScan parent)
		{
			this.parent = parent;
		}
		
		
		public virtual void EndScan(int result,int page)
		{
			_DEzScanEvents_EndScanEvent e = new _DEzScanEvents_EndScanEvent(result, page);
			parent.RaiseOnEndScan(parent, e);
		}

		public virtual void ClosedDS()
		{
			EventArgs e = new EventArgs();
			parent.RaiseOnClosedDS(parent, e);
		}

		public virtual void BandBmp(int offset_y,int total_y,int width,int height,int hBitmap)
		{
			_DEzScanEvents_BandBmpEvent e = new _DEzScanEvents_BandBmpEvent(offset_y, total_y,width,height,hBitmap);
			parent.RaiseOnBandBmp(parent, e);
		}

		/// <summary>
		/// After the handlers run, the possibly changed field values are copied back into the ref
		/// parameters, returning them to whoever invoked the callback.
		/// </summary>
		public virtual void BandData(int offset_y,int total_y,int width,int height, ref string pDatInfo, ref string pDat)
		{

			_DEzScanEvents_BandDataEvent e = new _DEzScanEvents_BandDataEvent(offset_y, total_y, width, height, pDatInfo, pDat);
			parent.RaiseOnBandData(parent, e);
			pDatInfo = e.pDatInfo;
			pDat = e.pDat;
		}
	}

}
