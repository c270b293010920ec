; Extended template: the default ranks, five more of package 001154,
; and an Open Diapason of package 000010 tuned to them with pitch36 and pitch96.

[required01]
PackageID=1154
name=Demo Pipe Organ
Shortname=DemoOrgan
supplierID=1154
supplierName=Pelbetra stand-in samples
minimumVersion=1.0

[required02]
PackageID=10
name=Demo Parish Organ
Shortname=DemoParish
supplierID=10
supplierName=Pelbetra stand-in samples
minimumVersion=1.0

[RANK_00]
sampleSet=1154
sampleFolder=Bourdon16
rankNumber=1
rankName=Bourdon 16

[RANK_01]
sampleSet=1154
sampleFolder=Montre8
rankNumber=2
rankName=Montre 8
releaseFolder=Montre8/release
mediumReleaseFolder=Montre8/release_medium
mediumDuration=400
shortReleaseFolder=Montre8/release_short
shortDuration=150

[RANK_02]
sampleSet=1154
sampleFolder=Bourdon8
rankNumber=3
rankName=Bourdon 8

[RANK_03]
sampleSet=1154
sampleFolder=Flute8
rankNumber=4
rankName=Flute 8
volume36=-2
volume96=-2

[RANK_04]
sampleSet=1154
sampleFolder=Prestant4
rankNumber=5
rankName=Prestant 4
releaseFolder=Prestant4/release

[RANK_05]
sampleSet=1154
sampleFolder=Doublette2
rankNumber=6
rankName=Doublette 2
volume96=-3

[RANK_06]
sampleSet=1154
sampleFolder=Trompette8
rankNumber=7
rankName=Trompette 8
releaseFolder=Trompette8/release
shortReleaseFolder=Trompette8/release_short
shortDuration=200
volume36=2

[RANK_07]
sampleSet=1154
sampleFolder=VoixCeleste8
rankNumber=8
rankName=Voix Celeste 8
pitch36=8
pitch96=8

[RANK_08]
sampleSet=1154
sampleFolder=Carillon
rankNumber=9
rankName=Carillon
isPercussive=Y

[RANK_09]
sampleSet=1154
sampleFolder=Nasard
rankNumber=10
rankName=Nasard 2 2/3

[RANK_10]
sampleSet=1154
sampleFolder=Tierce
rankNumber=11
rankName=Tierce 1 3/5
volume36=-2
volume96=-2

[RANK_11]
sampleSet=1154
sampleFolder=Cymbale
rankNumber=12
rankName=Cymbale III
volume96=-3

[RANK_12]
sampleSet=1154
sampleFolder=Hautbois8
rankNumber=13
rankName=Hautbois 8
releaseFolder=Hautbois8/release

[RANK_13]
sampleSet=1154
sampleFolder=Cromorne8
rankNumber=14
rankName=Cromorne 8

[RANK_14]
sampleSet=10
sampleFolder=OpenDiapason8
rankNumber=15
rankName=Open Diapason 8
releaseFolder=OpenDiapason8/release
pitch36=-3
pitch96=-3
