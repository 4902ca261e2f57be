/*
 * Wraps one DirectX Audio object built from a file path, exposing play and stop on it.
 */
using Microsoft.DirectX.AudioVideoPlayback;

namespace ZendeRel
{
    public class SoundPlayer
    {
        private Audio monAudio;

        /// <summary>
        /// The Audio is created once here, and both methods reuse it.
        /// </summary>
        public SoundPlayer(string file) => monAudio = new Audio(file);

        public void PlaySound() { 
            monAudio.Play(); 
        }

        public void StopPlaying() { 
            monAudio.Stop(); 
        }
    }
}
