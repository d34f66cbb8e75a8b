// Stand-in for System.Speech.Recognition (the Windows speech recognizer, not available under Mono).
// There is no speech engine here: grammars are kept, but the recognizer never hears or recognizes
// anything, so SpeechRecognized is never raised. Only the members the FIMAN main window calls.
using System;
using System.Collections.Generic;

namespace System.Speech.Recognition
{
    public enum RecognizeMode { Single = 0, Multiple = 1 }

    public class Choices
    {
        private readonly List<string> _phrases = new List<string>();
        public void Add(params string[] phrases) { _phrases.AddRange(phrases); }
    }

    public class GrammarBuilder
    {
        private readonly List<Choices> _parts = new List<Choices>();
        public void Append(Choices alternateChoices) { _parts.Add(alternateChoices); }
    }

    public class Grammar
    {
        public Grammar(GrammarBuilder builder) { }
    }

    public class RecognitionResult
    {
        public string Text { get; internal set; }
    }

    public class SpeechRecognizedEventArgs : EventArgs
    {
        public RecognitionResult Result { get; internal set; }
    }

    public class SpeechRecognitionEngine : IDisposable
    {
        private readonly List<Grammar> _grammars = new List<Grammar>();
#pragma warning disable CS0067 // no engine: never raised
        public event EventHandler<SpeechRecognizedEventArgs> SpeechRecognized;
#pragma warning restore CS0067
        public void LoadGrammar(Grammar grammar) { _grammars.Add(grammar); }
        public void SetInputToDefaultAudioDevice() { }
        public void RecognizeAsync(RecognizeMode mode) { }
        public void Dispose() { }
    }
}
