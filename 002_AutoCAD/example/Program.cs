// Does the runtime's part for AutoCAD's events, with the stand-in AutoCAD: creates the event provider
// that each _Event interface names, subscribes handlers through it, has the stand-in raise events,
// and prints what the handlers received and what came back.
using System;
using System.Runtime.InteropServices;
using AutoCAD.StandIn;

namespace AutoCAD.Example
{
    /// <summary>
    /// Drives two passes over the same three events, first with handlers subscribed and then with
    /// them removed, and prints the values the ref arguments hold after each raise.
    /// </summary>
    static class Program
    {
        /// <summary>What the runtime does on the first subscription: the provider named by the
        /// _Event interface's [ComEventInterface], with the AutoCAD object as its container.</summary>
        static T Provider<T>(object container)
        {
            // T must carry ComEventInterfaceAttribute. Without it GetCustomAttribute returns null,
            // and the next line throws NullReferenceException. Only the attribute's EventProvider
            // type is used here, not its source interface.
            ComEventInterfaceAttribute attribute = (ComEventInterfaceAttribute)Attribute.GetCustomAttribute(typeof(T), typeof(ComEventInterfaceAttribute));
            // The container is passed as the only constructor argument, so the provider type needs
            // a constructor that Activator.CreateInstance can bind to one AcadStandIn. The cast to
            // T throws InvalidCastException unless the provider implements T.
            return (T)Activator.CreateInstance(attribute.EventProvider, container);
        }

        static void Main()
        {
            AcadStandIn application = new AcadStandIn(), document = new AcadStandIn(), drawingObject = new AcadStandIn();
            _DAcadApplicationEvents_Event applicationEvents = Provider<_DAcadApplicationEvents_Event>(application);
            _DAcadDocumentEvents_Event documentEvents = Provider<_DAcadDocumentEvents_Event>(document);
            IAcadObjectEvents_Event objectEvents = Provider<IAcadObjectEvents_Event>(drawingObject);

            // FileName is ref, so the assignment flows back to the raiser. C:\drawings\plan.dwg
            // becomes C:\drawings\plan.open.dwg, which Raise prints after BeginOpen.
            _DAcadApplicationEvents_BeginOpenEventHandler beginOpen = (ref string FileName) =>
            {
                Console.WriteLine("  BeginOpen handler received FileName = " + FileName + " and changes it");
                FileName = FileName.Replace(".dwg", ".open.dwg");
            };
            _DAcadApplicationEvents_BeginQuitEventHandler beginQuit = (ref bool Cancel) =>
            {
                Console.WriteLine("  BeginQuit handler received Cancel = " + Cancel + ", sets it to True");
                Cancel = true;
            };
            _DAcadDocumentEvents_BeginSaveEventHandler beginSave = FileName => Console.WriteLine("  BeginSave handler received FileName = " + FileName);
            IAcadObjectEvents_ModifiedEventHandler modified = Object => Console.WriteLine("  Modified handler received the modified object: " + (Object == drawingObject));

            applicationEvents.add_BeginOpen(beginOpen);
            applicationEvents.add_BeginQuit(beginQuit);
            // The document _Event interface declares C# events, so it takes += and -=. The
            // application and object interfaces declare add_ and remove_ methods, which must be
            // called by name.
            documentEvents.BeginSave += beginSave;
            objectEvents.add_Modified(modified);
            Console.WriteLine("Subscribed:");
            Raise(application, document, drawingObject);

            // Removal passes the same delegate variables that were added. A new lambda with the
            // same body would compile to a different method and would not compare equal.
            applicationEvents.remove_BeginOpen(beginOpen);
            applicationEvents.remove_BeginQuit(beginQuit);
            documentEvents.BeginSave -= beginSave;
            objectEvents.remove_Modified(modified);
            Console.WriteLine("Unsubscribed (no handler runs):");
            Raise(application, document, drawingObject);
        }

        static void Raise(AcadStandIn application, AcadStandIn document, AcadStandIn drawingObject)
        {
            // Raise makes fresh locals on each call. The second pass therefore starts from the
            // original file name and False, not from what the first pass's handlers wrote.
            string fileName = @"C:\drawings\plan.dwg";
            // The lambda captures fileName and passes it by ref, so the line below prints whatever
            // a handler assigned to it.
            application.Raise<_DAcadApplicationEvents>(sink => sink.BeginOpen(ref fileName));
            Console.WriteLine("AutoCAD raised BeginOpen; FileName came back as " + fileName);

            bool cancel = false;
            application.Raise<_DAcadApplicationEvents>(sink => sink.BeginQuit(ref cancel));
            Console.WriteLine("AutoCAD raised BeginQuit; Cancel came back as " + cancel);

            document.Raise<_DAcadDocumentEvents>(sink => sink.BeginSave(@"C:\drawings\plan.dwg"));
            Console.WriteLine("AutoCAD raised the document's BeginSave");

            drawingObject.Raise<IAcadObjectEvents>(sink => sink.Modified(drawingObject));
            Console.WriteLine("AutoCAD raised the object's Modified");
        }
    }
}
