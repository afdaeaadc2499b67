// Stand-in for the Microsoft Agent ActiveX control, a host that is not rebuilt: there is no COM
// under Mono, so this is a plain Control with only the members that the program calls. Each
// request to a character prints one line on standard output, such as "Genie: Speak Once upon a time".
namespace AxAgentObjects
{
    using System;
    using System.Collections.Generic;
    using System.ComponentModel;
    using System.IO;
    using System.Windows.Forms;

    public class AxAgent : Control, ISupportInitialize
    {
        private readonly AgentCharacters characters = new AgentCharacters();

        /// <summary>
        /// The saved state of the real control; the stand-in has none to restore.
        /// </summary>
        public AxHost.State OcxState { get; set; }

        public AgentCharacters Characters
        {
            get { return characters; }
        }

        public void BeginInit()
        {
        }

        public void EndInit()
        {
        }
    }

    public class AgentCharacters
    {
        private readonly Dictionary<string, AgentCharacter> loaded = new Dictionary<string, AgentCharacter>(StringComparer.OrdinalIgnoreCase);

        /// <summary>
        /// Fails, as the control does, when the character file does not exist.
        /// </summary>
        public void Load(string CharacterID, string LoadKey)
        {
            if (!File.Exists(LoadKey))
            {
                throw new FileNotFoundException("The character file was not found.", LoadKey);
            }
            loaded[CharacterID] = new AgentCharacter(CharacterID);
            Console.WriteLine(CharacterID + ": Load " + LoadKey);
        }

        public void Unload(string CharacterID)
        {
            if (loaded.Remove(CharacterID))
            {
                Console.WriteLine(CharacterID + ": Unload");
            }
        }

        public AgentCharacter Item(string CharacterID)
        {
            return loaded[CharacterID];
        }
    }

    public class AgentCharacter
    {
        private readonly string id;
        private readonly AgentBalloon balloon = new AgentBalloon();

        public AgentCharacter(string CharacterID)
        {
            id = CharacterID;
        }

        public int LanguageID { get; set; }

        public AgentBalloon Balloon
        {
            get { return balloon; }
        }

        public void Show()
        {
            Request("Show");
        }

        public void MoveTo(int x, int y)
        {
            Request("MoveTo " + x + "," + y);
        }

        public void Play(string Animation)
        {
            Request("Play " + Animation);
        }

        public void Speak(string Text)
        {
            Request("Speak " + Text);
        }

        public void Hide()
        {
            Request("Hide");
        }

        private void Request(string request)
        {
            Console.WriteLine(id + ": " + request);
        }
    }

    public class AgentBalloon
    {
        public int Style { get; set; }
    }
}
