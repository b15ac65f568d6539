// Stand-in for the SAPI SpeechLib COM interop (user lexicon only, as Form8 uses it). The user
// lexicon is kept in memory for the process.
using System.Collections.Generic;

namespace SpeechLib
{
    public enum SpeechLexiconType { SLTUser = 1, SLTApp = 2 }

    public class ISpeechLexiconWord
    {
        internal ISpeechLexiconWord(string word, int langId) { Word = word; LangId = langId; }
        public string Word { get; private set; }
        internal int LangId { get; private set; }
    }

    public class ISpeechLexiconWords
    {
        private readonly List<ISpeechLexiconWord> words;
        internal ISpeechLexiconWords(List<ISpeechLexiconWord> words) { this.words = words; }
        public int Count { get { return words.Count; } }
        public ISpeechLexiconWord Item(int index) { return words[index]; }
    }

    public class SpLexiconClass
    {
        private static readonly List<ISpeechLexiconWord> userWords = new List<ISpeechLexiconWord>();

        public ISpeechLexiconWords GetWords(SpeechLexiconType flags, int generationId)
        {
            // Only user words are kept: any other flag gives an empty list, and generationId is
            // ignored.
            lock (userWords)
                return new ISpeechLexiconWords(flags == SpeechLexiconType.SLTUser ? new List<ISpeechLexiconWord>(userWords) : new List<ISpeechLexiconWord>());
        }

        public void AddPronunciation(string word, int langId)
        {
            lock (userWords)
                if (!userWords.Exists(w => w.Word == word && w.LangId == langId))
                    userWords.Add(new ISpeechLexiconWord(word, langId));
        }

        public void RemovePronunciation(string word, int langId)
        {
            lock (userWords)
                if (userWords.RemoveAll(w => w.Word == word && w.LangId == langId) == 0)
                    throw new System.ArgumentException("The word is not in the user lexicon: " + word);
        }
    }
}
