' Stand-in for SAPI 5's automation library (SpeechLib), a Windows COM library. Only the members the
' program calls, with SAPI's values for the enums. The voice speaks through espeak-ng and writes each
' text it speaks as a line to standard output. The recogniser hears a text microphone: a text file
' (ALMELIN_MICROPHONE, else microphone.txt beside the program) where each line appended is one
' utterance, heard by every context whose recogniser has that audio input and whose State is enabled,
' and recognised when dictation is on or it equals a phrase of an active rule. The engine's own
' dialogs (DisplayUI) are a host's: a plain dialog names the UI type, its title and the extra data.
Imports System.IO
Imports System.Threading

Namespace Global.SpeechLib

    Public Enum SpeechVoiceSpeakFlags
        SVSFDefault = 0
        SVSFlagsAsync = 1
    End Enum

    Public Enum SpeechRecoContextState
        SRCS_Disabled = 0
        SRCS_Enabled = 1
    End Enum

    Public Enum SpeechRecoEvents
        SREAudioLevel = 65536
        SREAllEvents = 393215
    End Enum

    Public Enum SpeechRecognitionType
        SRTStandard = 0
    End Enum

    Public Enum SpeechRuleState
        SGDSInactive = 0
        SGDSActive = 1
    End Enum

    Public Enum SpeechRuleAttributes
        SRATopLevel = 1
    End Enum

    Public Enum SpeechGrammarWordType
        SGLexical = 1
    End Enum

    Public Enum SpeechLoadOption
        SLOStatic = 0
    End Enum

    Public NotInheritable Class SpeechStringConstants
        Public Const SpeechCategoryAudioIn As String = "HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Speech\AudioInput"
    End Class

    Public Class ISpeechObjectToken
        Public ReadOnly Property Id As String
        Private ReadOnly description As String
        ' What the token stands for: an espeak-ng voice file, or the text microphone's path.
        Friend ReadOnly Target As String

        Friend Sub New(id As String, description As String, target As String)
            Me.Id = id
            Me.description = description
            Me.Target = target
        End Sub

        Public Function GetDescription(Optional Locale As Integer = 0) As String
            Return description
        End Function
    End Class

    Public Class ISpeechObjectTokenCategory
        Private category As String = ""

        Public Sub SetId(Id As String, Optional CreateIfNotExist As Boolean = False)
            category = Id
        End Sub

        Public Function EnumerateTokens() As List(Of ISpeechObjectToken)
            Dim tokens As New List(Of ISpeechObjectToken)
            ' Only the audio-input category has a token here, the text microphone; any other Id
            ' gives an empty list, whereas SAPI lists the tokens registered under the category.
            If category = SpeechStringConstants.SpeechCategoryAudioIn Then
                tokens.Add(New ISpeechObjectToken(category & "\TokenEnums\TextMicrophone", "Text microphone (" & Microphone.Path & ")", Microphone.Path))
            End If
            Return tokens
        End Function
    End Class

    Public Class SpObjectTokenCategory
        Inherits ISpeechObjectTokenCategory
    End Class

#Region "Voice"
    Public Class SpVoice
        Public Event StartStream(StreamNumber As Integer, StreamPosition As Object)
        Public Event EndStream(StreamNumber As Integer, StreamPosition As Object)
        Public Property Voice As ISpeechObjectToken
        Public Property AudioOutput As ISpeechObjectToken
        ' SAPI's -10 to 10, where 10 is three times as fast and -10 a third.
        Public Property Rate As Integer
        ' SAPI's 0 to 100.
        Public Property Volume As Integer = 100
        Private streams As Integer

        ' The Chinese voices that espeak-ng reports, but for MBROLA ones, which need voice data of their own.
        Public Function GetVoices(Optional RequiredAttributes As String = "", Optional OptionalAttributes As String = "") As List(Of ISpeechObjectToken)
            Dim list As New Process With {.StartInfo = New ProcessStartInfo("espeak-ng", "--voices=zh") With {.UseShellExecute = False, .RedirectStandardOutput = True}}
            list.Start()
            Dim voices As New List(Of ISpeechObjectToken)
            For Each line As String In Split(list.StandardOutput.ReadToEnd(), vbLf).Skip(1)
                Dim fields() As String = line.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
                If fields.Length > 4 AndAlso Not fields(4).StartsWith("mb/") Then voices.Add(New ISpeechObjectToken("espeak-ng\" & fields(4), fields(3) & " (espeak-ng)", fields(4)))
            Next
            list.WaitForExit()
            Return voices
        End Function

        Public Function GetAudioOutputs(Optional RequiredAttributes As String = "", Optional OptionalAttributes As String = "") As List(Of ISpeechObjectToken)
            Return New List(Of ISpeechObjectToken) From {New ISpeechObjectToken("espeak-ng\default", "espeak-ng default audio output", "")}
        End Function

        ' Speaks with espeak-ng, asynchronously when Flags hold SVSFlagsAsync; StartStream and EndStream
        ' come on the caller's thread.
        Public Function Speak(Text As String, Optional Flags As SpeechVoiceSpeakFlags = SpeechVoiceSpeakFlags.SVSFDefault) As Integer
            streams += 1
            Dim number As Integer = streams
            Console.WriteLine(Text)
            RaiseEvent StartStream(number, 0)
            Dim speed As Integer = Math.Max(80, CInt(175 * 3 ^ (Rate / 10)))
            ' AudioOutput is not read, so espeak-ng always plays on its own default output,
            ' whereas SAPI speaks to the chosen output token.
            Dim espeak As New Process With {.EnableRaisingEvents = True, .StartInfo = New ProcessStartInfo("espeak-ng",
                "-v " & If(Voice Is Nothing, "cmn", Voice.Target) & " -s " & speed & " -a " & Volume) With {
                .UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardError = True}}
            Dim caller As SynchronizationContext = SynchronizationContext.Current
            Dim async As Boolean = (Flags And SpeechVoiceSpeakFlags.SVSFlagsAsync) <> 0
            If async Then AddHandler espeak.Exited, Sub() If caller Is Nothing Then RaiseEvent EndStream(number, 0) Else caller.Post(Sub(state) RaiseEvent EndStream(number, 0), Nothing)
            espeak.Start()
            espeak.BeginErrorReadLine()
            Dim words() As Byte = System.Text.Encoding.UTF8.GetBytes(Text & vbLf)
            espeak.StandardInput.BaseStream.Write(words, 0, words.Length)
            espeak.StandardInput.Close()
            If Not async Then
                espeak.WaitForExit()
                RaiseEvent EndStream(number, 0)
            End If
            Return number
        End Function
    End Class

    Public Class SpVoiceClass
        Inherits SpVoice
    End Class
#End Region

#Region "Recogniser"
    Public Class ISpeechRecognizer
        Private Shared ReadOnly TextRecognizer As New ISpeechObjectToken("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Speech\Recognizers\Tokens\TextRecognizer2052", "Text recogniser - Chinese (2052)", "")
        Public Property AudioInput As ISpeechObjectToken
        Public Property Recognizer As ISpeechObjectToken = TextRecognizer

        Public Function GetRecognizers(Optional RequiredAttributes As String = "", Optional OptionalAttributes As String = "") As List(Of ISpeechObjectToken)
            ' Always the one text recogniser, whatever the attributes, whereas SAPI lists the
            ' installed recognisers that match them.
            Return New List(Of ISpeechObjectToken) From {TextRecognizer}
        End Function

        Public Function CreateRecoContext() As SpInProcRecoContext
            Return New SpInProcRecoContext(Me)
        End Function

        Public Sub DisplayUI(hWndParent As Integer, Title As String, TypeOfUI As String, Optional ByRef ExtraData As Object = Nothing)
            MsgBox(TypeOfUI & vbCrLf & CStr(ExtraData), MsgBoxStyle.Information, Title)
        End Sub
    End Class

    Public Class SpInprocRecognizer
        Inherits ISpeechRecognizer
    End Class

    Public Class SpInProcRecoContext
        Public Event SoundStart(StreamNumber As Integer, StreamPosition As Object)
        Public Event SoundEnd(StreamNumber As Integer, StreamPosition As Object)
        Public Event AudioLevel(StreamNumber As Integer, StreamPosition As Object, AudioLevel As Integer)
        Public Event Hypothesis(StreamNumber As Integer, StreamPosition As Object, Result As ISpeechRecoResult)
        Public Event Recognition(StreamNumber As Integer, StreamPosition As Object, RecognitionType As SpeechRecognitionType, Result As ISpeechRecoResult)
        Public Event Adaptation(StreamNumber As Integer, StreamPosition As Object)
        Public ReadOnly Property Recognizer As ISpeechRecognizer
        Public Property State As SpeechRecoContextState = SpeechRecoContextState.SRCS_Enabled
        Public Property EventInterests As SpeechRecoEvents = SpeechRecoEvents.SREAllEvents And Not SpeechRecoEvents.SREAudioLevel
        ' Grammars the program has let go of stop being heard once they are collected, as a released
        ' COM grammar does.
        Private ReadOnly grammars As New List(Of WeakReference)
        Private position As Long = Microphone.Heard
        Private streams As Integer

        ' A context of its own in-process recogniser, which has no audio input.
        Public Sub New()
            Me.New(New SpInprocRecognizer)
        End Sub

        Friend Sub New(recognizer As ISpeechRecognizer)
            Me.Recognizer = recognizer
            Microphone.Add(Me)
        End Sub

        Public Function CreateGrammar(Optional GrammarId As Object = 0) As ISpeechRecoGrammar
            Dim grammar As New ISpeechRecoGrammar
            grammars.Add(New WeakReference(grammar))
            Return grammar
        End Function

        ' Hears the whole lines appended to the microphone file since this context last listened.
        Friend Sub Listen()
            If Recognizer.AudioInput Is Nothing OrElse Not File.Exists(Recognizer.AudioInput.Target) Then Return
            Dim bytes() As Byte
            Using input As New FileStream(Recognizer.AudioInput.Target, FileMode.Open, FileAccess.Read, FileShare.ReadWrite Or FileShare.Delete)
                If input.Length < position Then position = 0
                input.Position = position
                ReDim bytes(CInt(input.Length - position) - 1)
                input.Read(bytes, 0, bytes.Length)
            End Using
            Dim start As Integer = 0
            Dim ending As Integer = Array.IndexOf(bytes, CByte(10))
            Do While ending >= 0 AndAlso State = SpeechRecoContextState.SRCS_Enabled
                position += ending - start + 1
                Microphone.Heard = Math.Max(Microphone.Heard, position)
                Dim line As String = System.Text.Encoding.UTF8.GetString(bytes, start, ending - start).Trim()
                If line <> "" Then Hear(line)
                start = ending + 1
                ending = Array.IndexOf(bytes, CByte(10), start)
            Loop
        End Sub

        Private Sub Hear(text As String)
            streams += 1
            Dim levels As Boolean = (EventInterests And SpeechRecoEvents.SREAudioLevel) <> 0
            RaiseEvent SoundStart(streams, 0)
            ' The level is a fixed 100 while a line is heard and 0 after it, not a measured level
            ' as SAPI reports.
            If levels Then RaiseEvent AudioLevel(streams, 0, 100)
            If grammars.Any(Function(reference) If(TryCast(reference.Target, ISpeechRecoGrammar)?.Accepts(text), False)) Then
                Dim result As New ISpeechRecoResult(text)
                RaiseEvent Hypothesis(streams, 0, result)
                RaiseEvent Recognition(streams, 0, SpeechRecognitionType.SRTStandard, result)
            End If
            If levels Then RaiseEvent AudioLevel(streams, 0, 0)
            RaiseEvent SoundEnd(streams, 0)
        End Sub
    End Class

    ' The text microphone: a timer on the thread that made the first context lets every live context
    ' listen in turn.
    Friend Module Microphone
        Friend ReadOnly Path As String = If(Environment.GetEnvironmentVariable("ALMELIN_MICROPHONE"), IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "microphone.txt"))
        ' The end of the last line heard: a new context hears from there on.
        Friend Heard As Long = If(File.Exists(Path), New FileInfo(Path).Length, 0)
        Private ReadOnly contexts As New List(Of WeakReference)
        Private clock As Windows.Forms.Timer

        Friend Sub Add(context As SpInProcRecoContext)
            contexts.Add(New WeakReference(context))
            If clock IsNot Nothing Then Return
            clock = New Windows.Forms.Timer With {.Interval = 100, .Enabled = True}
            AddHandler clock.Tick, Sub()
                                       contexts.RemoveAll(Function(reference) Not reference.IsAlive)
                                       For Each reference As WeakReference In contexts.ToArray()
                                           TryCast(reference.Target, SpInProcRecoContext)?.Listen()
                                       Next
                                   End Sub
        End Sub
    End Module
#End Region

#Region "Grammars and results"
    Public Class ISpeechRecoGrammar
        Public ReadOnly Property Rules As New ISpeechGrammarRules
        Private dictation As Boolean

        Public Sub DictationSetState(State As SpeechRuleState)
            dictation = State <> SpeechRuleState.SGDSInactive
        End Sub

        ' Loads rules that CommitAndSave compiled: one line a rule, its name and phrases split by tabs.
        Public Sub CmdLoadFromMemory(GrammarData As Object, Optional LoadOption As SpeechLoadOption = SpeechLoadOption.SLOStatic)
            For Each line As String In DirectCast(GrammarData, String())
                Dim parts() As String = Split(line, vbTab)
                Rules.Add(parts(0), SpeechRuleAttributes.SRATopLevel).InitialState.Phrases.AddRange(parts.Skip(1))
            Next
        End Sub

        Public Sub CmdSetRuleState(Name As String, State As SpeechRuleState)
            For Each rule As ISpeechGrammarRule In Rules.Where(Function(r) r.Name = Name)
                rule.Active = State <> SpeechRuleState.SGDSInactive
            Next
        End Sub

        Friend Function Accepts(text As String) As Boolean
            Return dictation OrElse Rules.Any(Function(rule) rule.Active AndAlso rule.InitialState.Phrases.Any(Function(phrase) Words(phrase) = Words(text)))
        End Function

        Private Shared Function Words(text As String) As String
            Return String.Join(" ", text.Split(New Char() {" "c, vbTab}, StringSplitOptions.RemoveEmptyEntries)).ToLowerInvariant()
        End Function
    End Class

    Public Class ISpeechGrammarRules
        Inherits List(Of ISpeechGrammarRule)

        Public Overloads Function Add(RuleName As String, Attributes As SpeechRuleAttributes, Optional RuleId As Integer = 0) As ISpeechGrammarRule
            Dim rule As New ISpeechGrammarRule With {.Name = RuleName}
            Add(rule)
            Return rule
        End Function

        Public Function CommitAndSave(ByRef ErrorText As String) As Object
            ErrorText = ""
            Return ConvertAll(Function(rule) rule.Name & vbTab & String.Join(vbTab, rule.InitialState.Phrases)).ToArray()
        End Function
    End Class

    Public Class ISpeechGrammarRule
        Public Property Name As String
        Public ReadOnly Property InitialState As New ISpeechGrammarRuleState
        Friend Active As Boolean
    End Class

    Public Class ISpeechGrammarRuleState
        Friend ReadOnly Phrases As New List(Of String)

        ' A transition to Nothing ends the rule, so Words is one whole phrase of it.
        Public Sub AddWordTransition(DestState As ISpeechGrammarRuleState, Words As String, Optional Separators As String = " ",
                                     Optional Type As SpeechGrammarWordType = SpeechGrammarWordType.SGLexical, Optional PropertyName As String = "",
                                     Optional PropertyId As Integer = 0, Optional ByRef PropertyValue As Object = "", Optional Weight As Single = 1)
            ' DestState, Separators, Type, Weight and the property arguments are ignored, so a
            ' transition to another state also adds Words as one whole phrase, whereas SAPI goes
            ' on with the rule from DestState.
            Phrases.Add(Words)
        End Sub
    End Class

    Public Class ISpeechPhraseAlternate
        Public Property PhraseInfo As ISpeechPhraseInfo
    End Class

    Public Class ISpeechPhraseAlternates
        Inherits List(Of ISpeechPhraseAlternate)
    End Class

    Public Class ISpeechRecoResult
        Inherits ISpeechPhraseAlternate

        Friend Sub New(text As String)
            PhraseInfo = New ISpeechPhraseInfo(text)
        End Sub

        ' A text microphone has one reading: the result itself.
        Public Function Alternates(RequestCount As Integer, Optional StartElement As Integer = 0, Optional Elements As Integer = -1) As ISpeechPhraseAlternates
            Return New ISpeechPhraseAlternates From {Me}
        End Function
    End Class

    Public Class ISpeechPhraseInfo
        Private ReadOnly words() As String
        Public ReadOnly Property Elements As New ISpeechPhraseElements

        Friend Sub New(text As String)
            words = text.Split(New Char() {" "c, vbTab}, StringSplitOptions.RemoveEmptyEntries)
            Elements.AddRange(words.Select(Function(word) New ISpeechPhraseElement))
        End Sub

        Public Function GetText(Optional StartElement As Integer = 0, Optional Elements As Integer = -1, Optional UseReplacements As Boolean = True) As String
            Return String.Join(" ", words.Skip(StartElement).Take(If(Elements < 0, words.Length, Elements)))
        End Function
    End Class

    Public Class ISpeechPhraseElements
        Inherits List(Of ISpeechPhraseElement)
    End Class

    Public Class ISpeechPhraseElement
        ' A text microphone carries no phones.
        Public ReadOnly Property Pronunciation As Object = DBNull.Value
    End Class

    Public Class SpPhoneConverter
        Public Property LanguageId As Integer

        ' The phones of the ids, by their numbers: no phone table of a language is held here.
        Public Function IdToPhone(IdArray As Object) As String
            Return String.Join(" ", DirectCast(IdArray, IEnumerable).Cast(Of Object))
        End Function
    End Class
#End Region

End Namespace
