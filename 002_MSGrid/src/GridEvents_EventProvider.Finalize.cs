using System;
using System.Runtime.InteropServices;
namespace MSGrid
{
	internal sealed partial class GridEvents_EventProvider
	{
		/// <summary>
		/// Called by Dispose: unadvises every sink still advised and releases the connection
		/// point. Like a finalizer it lets no exception out.
		/// </summary>
		#pragma warning disable 0465 // Dispose calls this by name, as the provider was written.
		public void Finalize()
		{
			lock(this)
			{
				if(m_ConnectionPoint == null) return;
				try
				{
					for(int i=0;i<m_aEventSinkHelpers.Count;i++)
					{
						m_ConnectionPoint.Unadvise(((GridEvents_SinkHelper)m_aEventSinkHelpers[i]).m_dwCookie);
					}
					Marshal.ReleaseComObject(m_ConnectionPoint);
				}
				catch(Exception)
				{
				}
				m_ConnectionPoint = null;
				m_aEventSinkHelpers = null;
			}
		}
	}
}
