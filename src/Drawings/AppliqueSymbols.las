ZNLAS	1
B	Anchor
EB
B	Bear
EB
B	Bird
EB
B	Bow
EB
B	Bunny
EB
B	Butterfly
EB
B	Cat
EB
B	Cherries
EB
B	Daisy
EB
B	Diamond
EB
B	Dog
EB
B	Dogbone
EB
B	Duck
EB
B	Elephant
EB
B	Fish
EB
B	Heart
EB
B	Hydrant
EB
B	Lotus
EB
B	Mouse
EB
B	Moon
EB
B	Owl
EB
B	PawPrint
EB
B	Pig
EB
B	SewingMachine
EB
B	Shamrock
EB
B	Sheep
EB
B	Snowman
EB
B	Star5
EB
B	Star6
EB
B	Tree
EB
B	Tulip
EB
B	Wreath
EB
