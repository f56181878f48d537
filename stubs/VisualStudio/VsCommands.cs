// Part of the plain stand-in for Visual Studio (a host we lack): implements EnvDTE on disk.
using System;
using System.Collections;
using System.Collections.Generic;

namespace VisualStudio
{
    /// <summary>
    /// The commands of the stand-in: a raised command is only recorded.
    /// </summary>
    public class VsCommands : EnvDTE.Commands
    {
        /// <summary>Every Raise call, as "Guid:ID".</summary>
        public List<string> RaisedCommands { get; } = new List<string>();

        public void Raise(string Guid, int ID, ref object CustomIn, ref object CustomOut)
        {
            RaisedCommands.Add(Guid + ":" + ID);
        }

        public void Add(string Guid, int ID, ref object Control) => throw new NotImplementedException();
        public void CommandInfo(object CommandBarControl, out string Guid, out int ID) => throw new NotImplementedException();
        public EnvDTE.Command Item(object index, int ID) => throw new NotImplementedException();
        public IEnumerator GetEnumerator() => throw new NotImplementedException();
        public EnvDTE.Command AddNamedCommand(EnvDTE.AddIn AddInInstance, string Name, string ButtonText, string Tooltip, bool MSOButton, int Bitmap, ref object[] ContextUIGUIDs, int vsCommandDisabledFlagsValue) => throw new NotImplementedException();
        public object AddCommandBar(string Name, EnvDTE.vsCommandBarType Type, object CommandBarParent, int Position) => throw new NotImplementedException();
        public void RemoveCommandBar(object CommandBar) => throw new NotImplementedException();
        public EnvDTE.DTE DTE => throw new NotImplementedException();
        public EnvDTE.DTE Parent => throw new NotImplementedException();
        public int Count => throw new NotImplementedException();
    }
}
