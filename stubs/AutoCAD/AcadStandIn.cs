// Stand-in for AutoCAD (a CAD system, not rebuilt here): one of its objects (the application, a
// document or a drawing object) with only its connection points, so that the interop assembly's event
// providers and sink helpers can run. It hands out a connection point for any asked IID, keeps the
// advised sinks by cookie, and raises an event by calling each advised sink through the outgoing
// interface.
using System;
using System.Collections.Generic;
using System.Linq;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;

namespace AutoCAD.StandIn
{
    public class AcadStandIn : IConnectionPointContainer, AcadObject
    {
        private readonly Dictionary<Guid, AcadConnectionPoint> points = new Dictionary<Guid, AcadConnectionPoint>();

        /// <summary>How many times a connection point was looked up.</summary>
        public int Lookups;

        public void FindConnectionPoint(ref Guid riid, out IConnectionPoint ppCP)
        {
            Lookups++;
            if (!points.TryGetValue(riid, out AcadConnectionPoint point))
                points[riid] = point = new AcadConnectionPoint(this, riid);
            // The providers release the connection point with Marshal.ReleaseComObject, which takes
            // only a real COM object: hand out the managed one wrapped as such.
            IntPtr unknown = Marshal.GetIUnknownForObject(point);
            ppCP = (IConnectionPoint)Marshal.GetTypedObjectForIUnknown(unknown, typeof(ComConnectionPoint));
            Marshal.Release(unknown);
        }

        public void EnumConnectionPoints(out IEnumConnectionPoints ppEnum)
        {
            throw new NotImplementedException();
        }

        /// <summary>The sinks advised on the outgoing interface T.</summary>
        public object[] Sinks<T>()
        {
            return points.TryGetValue(typeof(T).GUID, out AcadConnectionPoint point) ? point.Sinks.Values.ToArray() : new object[0];
        }

        /// <summary>
        /// Raises an event: calls each sink advised on the outgoing interface T. What a handler
        /// sets in a ref argument comes back in the variable that call passed by ref.
        /// </summary>
        public void Raise<T>(Action<T> call)
        {
            foreach (object sink in Sinks<T>())
                call((T)sink);
        }
    }

    public class AcadConnectionPoint : IConnectionPoint
    {
        private readonly IConnectionPointContainer container;
        private readonly Guid iid;
        private int lastCookie;
        internal readonly Dictionary<int, object> Sinks = new Dictionary<int, object>();

        internal AcadConnectionPoint(IConnectionPointContainer container, Guid iid)
        {
            this.container = container;
            this.iid = iid;
        }

        public void GetConnectionInterface(out Guid pIID)
        {
            pIID = iid;
        }

        public void GetConnectionPointContainer(out IConnectionPointContainer ppCPC)
        {
            ppCPC = container;
        }

        public void Advise(object pUnkSink, out int pdwCookie)
        {
            pdwCookie = ++lastCookie;
            Sinks[pdwCookie] = pUnkSink;
        }

        public void Unadvise(int dwCookie)
        {
            if (!Sinks.Remove(dwCookie))
                throw new ArgumentException("no sink advised with cookie " + dwCookie);
        }

        public void EnumConnections(out IEnumConnections ppEnum)
        {
            throw new NotImplementedException();
        }
    }

    /// <summary>The COM class a handed-out connection point is wrapped as.</summary>
    [ComImport, Guid("6B5F2C1E-3A0D-4E8B-9C57-0D2E7A4F91B3")]
    internal class ComConnectionPoint
    {
    }
}
